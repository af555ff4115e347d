' General helpers for the pages.
Public Class GenFunction

    ' Ends the request when the session holds no hospital code.
    Public Sub CheckSession()
        If HttpContext.Current.Session("HoCode") Is Nothing Then HttpContext.Current.Response.End()
    End Sub

    ' Runs script, given without script tags, in the browser once the page or the UpdatePanel's
    ' async update is in place. The third argument is taken in the callers' form and changes nothing.
    Public Sub RunScript(ByVal page As Page, ByVal script As String, ByVal flag As Boolean)
        ScriptManager.RegisterStartupScript(page, page.GetType(), Guid.NewGuid().ToString(), script, True)
    End Sub

End Class
