<%@ Application Language="VB" Inherits="Melsabex.UI.Web.Library.Global" %>
