Public Class BadTimestampPageTests

    Private ReadOnly Browser As New Net.Http.HttpClient() With {.BaseAddress = New Uri("http://127.0.0.1:8080/")}

    <Fact>
    Public Sub PostbackKeepsAndFirstLoadDeletesTheSessionsRecording()
        ' REPLACE lets rows 41, 42 and 43 be written again on every run without key clashes.
        Dim Rows As New Mono.Data.Sqlite.SqliteCommand("REPLACE INTO SessionRecordings VALUES (@ID - 1), (@ID), (@ID + 1)", New Mono.Data.Sqlite.SqliteConnection("Data Source=../../../../src/App_Data/Database.db"))
        Rows.Connection.Open()
        Rows.Parameters.AddWithValue("@ID", 42)
        Rows.ExecuteNonQuery()
        IO.File.WriteAllText("../../../../src/seed.aspx", "<%@ Page Language=""vb"" %><% Session(""SessionRecordingID"") = Request(""ID"") %>")
        ' The client keeps the session cookie, so later requests share the session that now holds
        ' 42.
        Browser.GetStringAsync("seed.aspx?ID=42").Wait()
        IO.File.Delete("../../../../src/seed.aspx")
        ' An __EVENTTARGET key in the query string makes ASP.NET treat this GET as a postback.
        Browser.GetStringAsync("badtimestamp.aspx?__EVENTTARGET=").Wait()
        Rows.CommandText = "SELECT group_concat(SessionRecordingID) FROM SessionRecordings"
        Assert.Equal("41,42,43", Rows.ExecuteScalar())
        Assert.Contains("Bad Authentication Timestamp", Browser.GetStringAsync("badtimestamp.aspx").Result)
        ' Only the session's row, 42, is gone; its neighbours 41 and 43 stay.
        Assert.Equal("41,43", Rows.ExecuteScalar())
    End Sub

    <Fact>
    Public Sub TimedOutSessionIsSentToLogIn()
        Browser.DefaultRequestHeaders.Add("Cookie", "ASP.NET_SessionId=MadeUp")
        ' The client follows the redirect, so the final request URI shows the login target.
        Assert.Equal("/login.aspx?ReturnUrl=%2fbadtimestamp.aspx", Browser.GetAsync("badtimestamp.aspx").Result.RequestMessage.RequestUri.PathAndQuery)
    End Sub

End Class
