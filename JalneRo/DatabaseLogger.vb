''' <summary>
''' Buffers log rows in the Data.Log table and uploads them as CSV through a scripter call, clearing
''' the buffer only when the upload does not return "ERROR".
''' </summary>
Public Class DatabaseLogger

    Public Sub Log(ByVal Type As LogType, ByVal ProcessId As ProcessId, ByVal Message As String)
        Dim uaType As String = ""
        ' Any type other than Error or Warning is stored with an empty type code.
        Select Case Type
            Case LogType.Error
                uaType = "E"
            Case LogType.Warning
                uaType = "W"
        End Select

        Dim caller As String = ProcessId.ToString.Trim
        Data.Log.AddLogRow(uaType, UserID, caller, Now.ToString("yyyy-MM-dd HH:mm:ss"), Left(Message, 100), PocketGuid.StringGuid())
    End Sub

    Public Sub SendLogEntries()
        If Data.Log.Count = 0 Then Return
        Dim bEOLState As Boolean = CsvAdapter.WindowsEndOfLine
        ' The line-ending setting is switched off only for this export and then restored.
        CsvAdapter.WindowsEndOfLine = False
        Dim sLog As String = CsvAdapter.TableToCSV(Data.Log)
        CsvAdapter.WindowsEndOfLine = bEOLState
        ' ErrorSensitive is False, so no dialogs appear, and on failure the rows stay queued for
        ' the next send.
        Dim result As String = Scripter.ExecuteScriptRaw("BS00_SET_USER_LOG", sLog, False)
        If result = "ERROR" Then Exit Sub
        Data.Log.Clear()
    End Sub

End Class
