<%@ Application Language="C#" Inherits="ASP.NET.KIT.Global_asax" %>
