Imports System.Configuration
Imports System.Web

''' <summary>
''' The TALTANOR_WS application (Global.asax): puts the ASPNETKIT connection string from
''' web.config where ASPNETKIT's classes read it.
''' </summary>
Public Class Global_asax
    Inherits HttpApplication

    Sub Application_Start(ByVal sender As Object, ByVal e As EventArgs)
        Application("CONNECTION_STRING") = ConfigurationManager.ConnectionStrings("ASPNETKIT").ConnectionString
    End Sub

End Class
