' Stand-in server: finds the script handlers (Shared functions marked <Script("NAME")> in any
' file of this project), runs them under one lock and wraps their replies the way the client's
' DalvozaScripter reads them: "|NAME|payload" on success, "4711|message|" for a refusal.
Imports System.Reflection

<AttributeUsage(AttributeTargets.Method, AllowMultiple:=True)>
Public Class ScriptAttribute : Inherits Attribute
    Public ReadOnly Name As String
    Public Sub New(ByVal name As String)
        Me.Name = name
    End Sub
End Class

''' <summary>One call: the script's name and its '|'-separated argument string.</summary>
Public Class Request
    Public ReadOnly Script As String, Raw As String, Args As String()
    Public Sub New(ByVal script As String, ByVal raw As String)
        Me.Script = script
        Me.Raw = If(raw, "")
        Me.Args = Me.Raw.Split("|"c)
    End Sub
    ''' <summary>Field i, or "" when the request is shorter.</summary>
    Public Function Arg(ByVal i As Integer) As String
        If i < Args.Length Then Return Args(i)
        Return ""
    End Function
End Class

''' <summary>Thrown by a handler to answer "4711|message|", which the client shows and fails on.</summary>
Public Class Refusal : Inherits Exception
    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub
End Class

Public Module Scripts
    Private Handlers As Dictionary(Of String, Func(Of Request, String))
    Private Replies As New Dictionary(Of String, String)

    Public Function Run(ByVal method As String, ByVal scriptName As String, ByVal arguments As String) As String
        If Handlers Is Nothing Then Discover()
        SyncLock Store.Data
            Dim handler As Func(Of Request, String) = Nothing
            If scriptName Is Nothing OrElse Not Handlers.TryGetValue(scriptName, handler) Then
                Return "4711|Unbekanntes Skript " & scriptName & "|"
            End If
            Try
                Return "|" & scriptName & "|" & handler(New Request(scriptName, arguments))
            Catch ex As Refusal
                Return "4711|" & ex.Message & "|"
            End Try
        End SyncLock
    End Function

    ''' <summary>
    ''' Runs a booking once per TransGuid: a second call with the same id returns the first reply
    ''' and changes nothing.
    ''' </summary>
    Public Function Once(ByVal transGuid As String, ByVal work As Func(Of String)) As String
        Dim reply As String = Nothing
        If Not String.IsNullOrEmpty(transGuid) AndAlso Replies.TryGetValue(transGuid, reply) Then Return reply
        reply = work()
        If Not String.IsNullOrEmpty(transGuid) Then Replies(transGuid) = reply
        Return reply
    End Function

    Private Sub Discover()
        Dim found As New Dictionary(Of String, Func(Of Request, String))(StringComparer.OrdinalIgnoreCase)
        For Each t As Type In GetType(Scripts).Assembly.GetTypes()
            For Each m As MethodInfo In t.GetMethods(BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static)
                For Each a As ScriptAttribute In m.GetCustomAttributes(GetType(ScriptAttribute), False)
                    found(a.Name) = CType([Delegate].CreateDelegate(GetType(Func(Of Request, String)), m), Func(Of Request, String))
                Next
            Next
        Next
        Handlers = found
    End Sub
End Module
