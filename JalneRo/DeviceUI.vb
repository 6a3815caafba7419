' Wraps Windows CE shell calls to hide or show the taskbar, start icon and SIP button, and to read
' the OEM info string. The taskbar is found by its window class and is both hidden and disabled.
' The start icon and SIP button are toggled through SHFullScreen on the current foreground window,
' so they act on whichever window is in front at call time. Disable/EnableSystemComponents combine
' the start-button and taskbar calls.
Imports System.Runtime.InteropServices
Imports System.Text

Public Class DeviceUI
    ''' <summary>
    ''' Bit flags for SHFullScreen; each call in this class passes exactly one of them.
    ''' </summary>
    Private Const SHFS_SHOWSTARTICON = &H10
    Private Const SHFS_HIDESTARTICON = &H20
    Private Const SHFS_HIDESIPBUTTON = &H8
    Private Const SHFS_SHOWSIPBUTTON = &H4
    Private Const SHFS_SHOWTASKBAR = &H1
    Private Const SHFS_HIDETASKBAR = &H2

    Friend Const SPI_GETOEMINFO As Integer = 258

    <DllImport("coredll.dll")> _
    Friend Shared Function _
        SystemParametersInfo(ByVal uiAction As UInt32, _
                             ByVal uiParam As UInt32, _
                             ByVal pvParam As StringBuilder, _
                             ByVal fWinIni As UInt32) _
    As Integer
    End Function

    Declare Function GetForegroundWindow Lib "coredll.dll" Alias "GetForegroundWindow" () As IntPtr
    <DllImport("aygshell.dll", SetLastError:=True)> _
        Private Shared Function SHFullScreen(ByVal hwndRequester As IntPtr, ByVal dwState As Integer) As Boolean
    End Function

    <DllImport("coredll.dll")> _
    Private Shared Function EnableWindow(ByVal hwnd As IntPtr, ByVal bEnable As Boolean) As Boolean
    End Function

    <DllImport("coredll.dll")> _
    Private Shared Function FindWindow(ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr
    End Function

    Friend Shared Function GetDeviceManufacturer() As String
        ' The builder is allocated for 200 characters and 199 is passed as uiParam. The
        ' SystemParametersInfo return value is not checked.
        Dim output As New StringBuilder(200)
        SystemParametersInfo(SPI_GETOEMINFO, 199, _
                             output, 0)
        Return output.ToString()
    End Function

    Friend Shared Sub DisableSystemComponents()
        DeviceUI.HideStartButton()
        DeviceUI.HideTaskBar()
    End Sub

    Friend Shared Sub EnableSystemComponents()
        DeviceUI.ShowStartButton()
        DeviceUI.ShowTaskBar()
    End Sub

    Friend Shared Sub ShowTaskBar()
        ' Showing enables before making visible, and hiding reverses that order, so the bar is
        ' never visible while disabled.
        SetTaskBarEnabled(True)
        SetTaskbarVisible(True)
    End Sub

    Friend Shared Sub HideTaskBar()
        SetTaskbarVisible(False)
        SetTaskBarEnabled(False)
    End Sub

    ' Showing the SIP Button.
    Friend Shared Sub ShowSIPButton()
        SetSIPVisible(True)
    End Sub

    ' Hiding the SIP Button
    Friend Shared Sub HideSIPButton()
        SetSIPVisible(False)
    End Sub

    Friend Shared Sub HideStartButton()
        SetStartButtonVisible(False)
    End Sub

    Friend Shared Sub ShowStartButton()
        SetStartButtonVisible(True)
    End Sub

    Private Shared Function SetTaskBarEnabled(ByVal bEnabled As Boolean) As Boolean
        ' Only the class name is matched; if no such window exists the method does nothing and
        ' returns True.
        Dim pWnd As IntPtr = FindWindow("HHTaskBar", Nothing)
        If Not pWnd.Equals(IntPtr.Zero) Then
            If bEnabled Then
                ' Returns EnableWindow's own result, which reports the window's previous disabled
                ' state rather than success; callers here ignore it.
                Return EnableWindow(pWnd, True)
            Else
                Return EnableWindow(pWnd, False)
            End If
        End If
        Return True
    End Function

    Private Shared Function SetTaskbarVisible(ByVal visible As Boolean) As Boolean
        Dim pWnd As IntPtr = FindWindow("HHTaskBar", Nothing)
        Dim result As Boolean
        ' Unlike SetTaskBarEnabled, a missing taskbar window leaves result at its default False.
        If Not pWnd.Equals(IntPtr.Zero) Then

            If visible Then
                result = DeviceUI.SHFullScreen(pWnd, SHFS_SHOWTASKBAR)
            Else
                result = DeviceUI.SHFullScreen(pWnd, SHFS_HIDETASKBAR)
            End If
        Else
        End If
        Return result
    End Function

    Private Shared Function SetStartButtonVisible(ByVal visible As Boolean) As Boolean
        ' Uses the foreground window, so if another application is in front, that window's start
        ' icon is changed instead.
        Dim hWnd As IntPtr = DeviceUI.GetForegroundWindow()
        Dim result As Boolean
        If Not hWnd.Equals(IntPtr.Zero) Then

            If visible Then
                result = DeviceUI.SHFullScreen(hWnd, SHFS_SHOWSTARTICON)
            Else
                result = DeviceUI.SHFullScreen(hWnd, SHFS_HIDESTARTICON)
            End If
        Else
        End If
        Return result
    End Function

    Private Shared Function SetSIPVisible(ByVal visible As Boolean) As Boolean
        Dim hWnd As IntPtr = DeviceUI.GetForegroundWindow()
        Dim result As Boolean
        ' Same foreground-window rule as SetStartButtonVisible; with no foreground window, it
        ' returns False.
        If Not hWnd.Equals(IntPtr.Zero) Then

            If visible Then
                result = DeviceUI.SHFullScreen(hWnd, SHFS_SHOWSIPBUTTON)
            Else
                result = DeviceUI.SHFullScreen(hWnd, SHFS_HIDESIPBUTTON)
            End If
        Else
        End If
        Return result
    End Function

End Class
