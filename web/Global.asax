<%@ Application Language="C#" Inherits="Melsabex.UI.Web.Library.Global" %>
