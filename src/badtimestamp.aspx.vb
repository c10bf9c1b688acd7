' On the first load only, this checks session status for the page's own path, then deletes the
' session recording whose ID is held in session state.
Imports Passwordstate

Partial Public Class hosts_gatewayerrors_badtimestamp
    Inherits System.Web.UI.Page

    Protected WithEvents TitleLabel As System.Web.UI.WebControls.Label
    Protected WithEvents titleLine As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents outerPageContainer As System.Web.UI.HtmlControls.HtmlGenericControl
    Protected WithEvents form1 As System.Web.UI.HtmlControls.HtmlForm

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Postbacks skip both calls, so the check and the deletion run only on the initial request
        ' for the page.
        If Not Page.IsPostBack Then
            Common.QuerySessionStatus(Page.Request.Url.AbsolutePath)
            SessionRecording.DeleteSessionRecordingFromDB(CStr(Session("SessionRecordingID")))
        End If

    End Sub

End Class
