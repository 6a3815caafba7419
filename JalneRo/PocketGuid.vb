''' <summary>
''' Makes ids for log entries, new rows and TransGuids.
''' </summary>
Public Class PocketGuid
    ''' <summary>
    ''' A new GUID as text, for example "3f2504e0-4f89-11d3-9a0c-0305e82c3301". It holds no "|"
    ''' and no ";", so it can travel in script arguments and CSV.
    ''' </summary>
    Public Shared Function StringGuid() As String
        Return Guid.NewGuid().ToString()
    End Function
End Class
