<%@ WebService Language="C#" Class="ASP.NET.KIT.TALTANOR_WS.TALTANOR_WebService" %>
