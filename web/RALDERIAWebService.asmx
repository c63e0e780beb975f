<%@ WebService Language="C#" Class="Melsabex.UI.Web.Library.RALDERIAWebService" %>
