Namespace Passwordstate
    Public Class SessionRecording

        ''' <summary>
        ''' Removes each row whose SessionRecordingID equals the given value; an ID that matches
        ''' nothing deletes zero rows and raises no error.
        ''' </summary>
        Public Shared Sub DeleteSessionRecordingFromDB(ByVal SessionRecordingID As String)
            Using DatabaseConnection As New Mono.Data.Sqlite.SqliteConnection("Data Source=|DataDirectory|/Database.db")
                DatabaseConnection.Open()
                Dim DeleteCommand As New Mono.Data.Sqlite.SqliteCommand("DELETE FROM SessionRecordings WHERE SessionRecordingID = @SessionRecordingID", DatabaseConnection)
                ' Binding the ID as a parameter keeps it out of the SQL text, so quotes or SQL in
                ' the value are matched literally.
                DeleteCommand.Parameters.AddWithValue("@SessionRecordingID", SessionRecordingID)
                DeleteCommand.ExecuteNonQuery()
            End Using
        End Sub

    End Class
End Namespace
