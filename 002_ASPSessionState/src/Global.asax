<%@ Application Language="C#" Inherits="ASP_Session_State.Global" %>
