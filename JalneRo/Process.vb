' Starts programs on Windows CE through CreateProcess in coredll.dll, either returning at once or
' waiting for the process to end. ProcessInfo mirrors the native process-information layout field
' by field and is passed by reference, so the native call fills in its handles and IDs. A zeroed
' 128-byte buffer serves as the startup information.
Imports System.Runtime.InteropServices
<StructLayout(LayoutKind.Sequential)> Public Class ProcessInfo
    Public hProcess As IntPtr
    Public hThread As IntPtr
    Public ProcessId As Integer
    Public ThreadId As Integer
End Class
Class Process
#Region "Static Win Api Declarations"
    Private Declare Function CreateProcess Lib "coredll.dll" Alias "CreateProcess" ( _
    ByVal imageName As String, _
    ByVal cmdLine As String, _
    ByVal lpProcessAttributes As IntPtr, _
    ByVal lpThreadAttributes As IntPtr, _
    ByVal boolInheritHandles As Integer, _
    ByVal dwCreationFlags As Integer, _
    ByVal lpEnvironment As IntPtr, _
    ByVal lpszCurrentDir As IntPtr, _
    ByVal si() As Byte, _
    ByVal pi As ProcessInfo) As Integer

    Private Declare Function WaitForSingleObject Lib "CoreDll.dll" (ByVal Handle As IntPtr, ByVal Wait As Integer) As Integer
    Private Declare Function GetLastError Lib "CoreDll.dll" () As Integer
    Private Declare Function CloseHandle Lib "CoreDll.dll" (ByVal Handle As IntPtr) As Integer
#End Region

    ''' <summary>
    ''' Returns True when CreateProcess reports success. The handles in pi stay open for the caller;
    ''' when pi is Nothing a local ProcessInfo is used, so the caller never sees them.
    ''' </summary>
    Public Shared Function CreateProc(ByVal ExeName As String, ByVal CmdLine As String, ByVal pi As ProcessInfo) As Boolean
        Dim si As Byte() = New Byte(127) {}
        If pi Is Nothing Then pi = New ProcessInfo

        Dim ret As Integer = CreateProcess(ExeName, CmdLine, IntPtr.Zero, IntPtr.Zero, 0, 0, IntPtr.Zero, IntPtr.Zero, si, pi)
        If ret = 0 Then
            Return False
        End If
        Return True
    End Function

    Public Shared Function CreateProcWait(ByVal ExeName As String, ByVal CmdLine As String, ByVal pi As ProcessInfo) As Boolean
        ' As an Integer, &HFFFFFFFF is -1, the wait-forever value, so the call blocks until the
        ' process ends.
        Dim INFINITE As Integer = &HFFFFFFFF
        Dim Sucess As Integer = 0
        Dim Ret As Integer = 0

        If pi Is Nothing Then pi = New ProcessInfo
        Dim si As Byte() = New Byte(127) {}

        Ret = CreateProcess(ExeName, CmdLine, IntPtr.Zero, IntPtr.Zero, 0, 0, IntPtr.Zero, IntPtr.Zero, si, pi)
        Ret = WaitForSingleObject(pi.hProcess, INFINITE)
        ' Both handles are closed after the wait, so pi's handle fields must not be used after
        ' return; success means the wait returned 0.
        CloseHandle(pi.hThread)
        CloseHandle(pi.hProcess)

        If Not Ret = Sucess Then
            Return (False)
        End If
        Return True
    End Function
End Class
