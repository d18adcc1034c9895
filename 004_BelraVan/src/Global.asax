<%@ Application Inherits="BelraVan.Global" %>
