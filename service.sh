#!/usr/bin/env bash
# Builds BelraVan and serves it as http://localhost/BelraVan/, with the stand-in
# stubs/LantaToen as http://localhost/LantaToen/, until stopped.
cd "$(dirname "$0")"
dotnet build -v q -nologo src/BelraVan/BelraVan.csproj || exit 1
trap 'kill $(jobs -p) 2>/dev/null' EXIT
trap exit INT TERM
fastcgi-mono-server4 --socket=tcp:127.0.0.1:9001 \
    --applications=/BelraVan:"$PWD/src/BelraVan",/LantaToen:"$PWD/stubs/LantaToen" &
nginx -c "$PWD/hosting/nginx.conf" &
wait -n
