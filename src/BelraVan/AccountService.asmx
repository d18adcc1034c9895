<%@ WebService Language="c#" Class="BelraVan.AccountService" %>
