Imports System.Runtime.InteropServices

''' <summary>
''' Offers basic access to User Interface of the Device
''' </summary>
''' <remarks>This class is used in internal IDEA.
''' Do NOT change the code, as it will lead into unundo-able behaviour.</remarks>
Friend Class DeviceUI

#Region "Declares"
  <DllImport("coredll.dll", SetLastError:=True)> _
  Private Shared Function GetForegroundWindow() As IntPtr
  End Function

  <DllImport("aygshell.dll", SetLastError:=True)> _
  Private Shared Function SHFullScreen(ByVal hwndRequester As IntPtr, ByVal dwState As Integer) As Boolean
  End Function

  ''' <summary>
  ''' Show and hide flags are separate bits. Each call passes a single one, so the Start icon and
  ''' the SIP button change independently of each other and of the taskbar.
  ''' </summary>
  Private Const SHFS_SHOWSTARTICON As Integer = &H10
  Private Const SHFS_HIDESTARTICON As Integer = &H20
  Private Const SHFS_SHOWTASKBAR As Integer = &H1
  Private Const SHFS_HIDETASKBAR As Integer = &H2
  Private Const SHFS_SHOWSIPBUTTON As Integer = &H4
  Private Const SHFS_HIDESIPBUTTON As Integer = &H8
#End Region

#Region "Methods"
  ''' <summary>
  ''' Hides the SIP button at the Taskbar.
  ''' </summary>
  Friend Shared Sub HideSIPButton()
    ' The Boolean result is dropped, so callers cannot tell whether the change took effect.
    SetSIPButtonVisible(False)
  End Sub

  ''' <summary>
  ''' Shows the SIP button at the Taskbar.
  ''' </summary>
  Friend Shared Sub ShowSIPButton()
    SetSIPButtonVisible(True)
  End Sub

  ''' <summary>
  ''' Hides the Start button at the Taskbar.
  ''' </summary>
  Friend Shared Sub HideStartButton()
    SetStartButtonVisible(False)
  End Sub

  ''' <summary>
  ''' Shows the Start button at the Taskbar.
  ''' </summary>
  Friend Shared Sub ShowStartButton()
    SetStartButtonVisible(True)
  End Sub

  ''' <summary>
  ''' Sets the SIP button's visibility state.
  ''' </summary>
  ''' <param name="visible">Visibility state</param>
  ''' <returns>Whether the method succeeded or not.</returns>
  Private Shared Function SetSIPButtonVisible(ByVal visible As Boolean) As Boolean
    ' SHFullScreen acts on whichever window is in the foreground at the time of the call, and that
    ' window need not belong to this application.
    Dim handle As IntPtr = GetForegroundWindow()
    If Not (handle.Equals(IntPtr.Zero)) Then
      If (visible) Then
        Return SHFullScreen(handle, SHFS_SHOWSIPBUTTON)
      Else
        Return SHFullScreen(handle, SHFS_HIDESIPBUTTON)
      End If
    End If
    ' Without a foreground window nothing is changed and False is returned.
    Return False
  End Function

  ''' <summary>
  ''' Sets the Start button's visibility state.
  ''' </summary>
  ''' <param name="visible">Visibility state</param>
  ''' <returns>Whether the method succeeded or not.</returns>
  Private Shared Function SetStartButtonVisible(ByVal visible As Boolean) As Boolean
    Dim handle As IntPtr = GetForegroundWindow()
    If Not (handle.Equals(IntPtr.Zero)) Then
      If (visible) Then
        Return SHFullScreen(handle, SHFS_SHOWSTARTICON)
      Else
        Return SHFullScreen(handle, SHFS_HIDESTARTICON)
      End If
    End If
    Return False
  End Function

#End Region

End Class
