#!/usr/bin/env bash
# Builds everything and runs all tests. Starts the web service and an X display for the run
# where none is up, and stops them afterwards.
cd "$(dirname "$0")"
dotnet build -nologo BackEnd.slnx || exit 1
trap 'kill $(jobs -p) 2>/dev/null; wait' EXIT
wsdl="http://localhost/BelraVan/AccountService.asmx?wsdl"
if ! curl -sf -o /dev/null "$wsdl"; then
    ./service.sh &
    for i in $(seq 120); do curl -sf -o /dev/null "$wsdl" && break; sleep 1; done
fi
if [ -z "$DISPLAY" ]; then
    Xvfb :99 -nolisten tcp &
    export DISPLAY=:99
    sleep 2
fi
dotnet test --no-build BackEnd.slnx
