<%@ WebService Language="C#" Class="LANDETRA.DALWS" %>
