Namespace Passwordstate
    Public Class Common

        Public Shared Sub QuerySessionStatus(ByVal PageURL As String)
            Dim CurrentContext As HttpContext = HttpContext.Current
            If CurrentContext.Session.IsNewSession AndAlso CurrentContext.Request.Cookies("ASP.NET_SessionId") IsNot Nothing Then
                CurrentContext.Response.Redirect(FormsAuthentication.LoginUrl & "?ReturnUrl=" & HttpUtility.UrlEncode(PageURL))
            End If
        End Sub

    End Class
End Namespace
