Namespace Passwordstate
    Public Class Common

        Public Shared Sub QuerySessionStatus(ByVal PageURL As String)
            With System.Web.HttpContext.Current
                ' A new session arriving with an ASP.NET_SessionId cookie means the earlier
                ' session ended, so the user goes to login and returns to PageURL afterwards.
                If .Session.IsNewSession AndAlso .Request.Cookies("ASP.NET_SessionId") IsNot Nothing Then
                    .Response.Redirect(System.Web.Security.FormsAuthentication.LoginUrl & "?ReturnUrl=" & System.Web.HttpUtility.UrlEncode(PageURL))
                End If
            End With
        End Sub

    End Class
End Namespace
