' Stand-in for sign-in, which is no part of this program: each new session gets the hospital
' code of web.config's HoCode setting, as a signed-in user's session would hold it.
Public Class Global_asax
    Inherits HttpApplication

    Protected Sub Session_Start(ByVal sender As Object, ByVal e As EventArgs)
        Session("HoCode") = ConfigurationManager.AppSettings("HoCode")
    End Sub

End Class
