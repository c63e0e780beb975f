<%@ WebService Language="VB" Class="Melsabex.UI.Web.Library.CasperWebService" %>
