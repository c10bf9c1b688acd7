Namespace Passwordstate
    Public Class SessionRecording

        Public Shared Sub DeleteSessionRecordingFromDB(ByVal SessionRecordingID As String)
            Using DatabaseConnection As New SqliteConnection("Data Source=|DataDirectory|/Database.db")
                DatabaseConnection.Open()
                Using DeleteCommand As New SqliteCommand("DELETE FROM SessionRecordings WHERE SessionRecordingID = @SessionRecordingID", DatabaseConnection)
                    DeleteCommand.Parameters.AddWithValue("@SessionRecordingID", SessionRecordingID)
                    DeleteCommand.ExecuteNonQuery()
                End Using
            End Using
        End Sub

    End Class
End Namespace
