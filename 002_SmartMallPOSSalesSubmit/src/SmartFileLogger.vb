''' <summary>
''' Appends timestamped activity lines to a per-day text file in a Log folder beside the
''' application, through one shared instance that Instance creates on first call. WriteToLog returns
''' at once unless the embedded settings enable logging. Otherwise it creates the folder and the
''' day's file as needed, then reopens the file in append mode to add one line.
''' </summary>
Public Class SmartFileLogger
    Private LOG_DIRECTORY As String = String.Format("{0}\{1}\", My.Application.Info.DirectoryPath, "Log")

    Private Shared FInstance As SmartFileLogger
    Public Shared Function Instance() As SmartFileLogger
        If FInstance Is Nothing Then FInstance = New SmartFileLogger
        Return FInstance
    End Function

    Public Sub WriteToLog(ByVal msg As String, ByVal title As String)
        ' Only the exact value Y enables logging; any other value returns before anything on disk
        ' is touched.
        If SmartClientEmbeddedDB.Instance.EnableLogFile <> "Y" Then Exit Sub

        If Not System.IO.Directory.Exists(LOG_DIRECTORY) Then
            System.IO.Directory.CreateDirectory(LOG_DIRECTORY)
        End If

        ' The name comes from the local date in yyyy-MM-dd form, so each calendar day gets its own
        ' file.
        Dim LogFilename As String = "Activity_Log_" & Now.ToString("yyyy-MM-dd") & ".txt"

        ' 1ST CHECK IF THE FILE ALREADY EXIST. IF NOT, CREATE IT.
        Using writeStream As New System.IO.FileStream(LOG_DIRECTORY & LogFilename, IO.FileMode.OpenOrCreate, IO.FileAccess.ReadWrite)
            Using writeText As New System.IO.StreamWriter(writeStream)
                writeText.Close()
            End Using
            writeStream.Close()
        End Using

        ' Each line reads time, title and message joined by " - " and ends in CRLF. The file is
        ' opened and closed on every call, so no handle is held between calls.
        Using writeStream As New System.IO.FileStream(LOG_DIRECTORY & LogFilename, IO.FileMode.Append, IO.FileAccess.Write)
            Using writeText As New System.IO.StreamWriter(writeStream)
                writeText.Write(String.Concat(Date.Now.ToString("yyyy-MM-dd HH:mm:ss"), " - ", title, " - ", msg, ControlChars.CrLf))
                writeText.Close()
            End Using
            writeStream.Close()
        End Using
    End Sub
End Class
