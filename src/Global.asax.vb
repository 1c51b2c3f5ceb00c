Public Class Global_asax
    Inherits HttpApplication

    ' PassiveNode is True in web.config on the passive node of an HA pair.
    Sub Session_Start(ByVal sender As Object, ByVal e As EventArgs)
        Session("PassiveNode") = CBool(ConfigurationManager.AppSettings("PassiveNode"))
    End Sub
End Class
