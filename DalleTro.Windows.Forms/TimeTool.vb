' Plain stand-in for the device call that sets the handheld's clock. It leaves this machine's
' clock alone.

Namespace Global.DalleTro.Tools

  ''' <summary>
  ''' Time helpers.
  ''' </summary>
  Public Class TimeTool

    ''' <summary>
    ''' On the device this sets the system clock to the server time at login. Here it changes nothing.
    ''' </summary>
    Public Shared Sub SetDateTime(ByVal Value As DateTime, ByVal UniversalTime As Boolean)
    End Sub

  End Class

End Namespace
