' Stand-in server: the session scripts of the remoting.asmx service (login, menu rights, site
' choice, log upload, version check and the status screen's "911" test), run against the tables
' User, Values, MenuRights, ClientVersion and UserLog of ServerData.xml.
Imports System.Globalization

Public Module Session

    ''' <summary>
    ''' Request (no Mandant|UserID prefix): user|password|MAC|Manufacturer|IP. Reply:
    ''' OK|yyyy:M:d:H:m:s|name|Mandant|Values CSV (Key;ID;Name;Sort); NOK1 for an unknown user,
    ''' NOK2 for a wrong password. Keeps the device as the user's session.
    ''' </summary>
    <Script("BS00_LOGIN_GET_LOGIN")>
    Function Login(ByVal r As Request) As String
        Dim user As DataRow = Find("User", "Login", r.Arg(0))
        If user Is Nothing Then Return "NOK1"
        If Text(user, "Password") <> r.Arg(1) Then Return "NOK2"
        SetText(user, "MAC", r.Arg(2))
        SetText(user, "IP", r.Arg(4))
        SetText(user, "LoginTime", Now.ToString("yyyy-MM-dd HH:mm:ss"))
        Dim values As String = Csv(New String() {"Key", "ID", "Name", "Sort"}, Rows("Values"))
        Return String.Join("|", "OK", Now.ToString("yyyy:M:d:H:m:s", CultureInfo.InvariantCulture),
                           Text(user, "Name"), Text(user, "Mandant"), values)
    End Function

    ''' <summary>
    ''' Request: Mandant|UserID|MAC|Manufacturer|IP. Refuses unless the user logged in with this
    ''' Mandant from this device; reply empty.
    ''' </summary>
    <Script("BS00_LOGIN_LIGHT")>
    Function LoginLight(ByVal r As Request) As String
        Dim user As DataRow = SessionUser(r)
        If Text(user, "LoginTime") = "" OrElse Text(user, "MAC") <> r.Arg(2) Then
            Throw New Refusal("Bitte neu anmelden")
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Request: Mandant|UserID. Reply: CSV Name;Status, one row per menu key in MenuRights, Status
    ''' "1" where the user has the right, "0" otherwise.
    ''' </summary>
    <Script("BS00_GET_MENU_RIGHTS")>
    Function MenuRights(ByVal r As Request) As String
        Dim user As DataRow = SessionUser(r)
        Dim names As IEnumerable(Of String) = Rows("MenuRights").Select(Function(x) Text(x, "Name")).Distinct()
        Return Csv(New String() {"Name", "Status"},
                   names.Select(Function(n) New String() {n, If(Text(Find("MenuRights", "Login", Text(user, "Login"), "Name", n), "Status") = "1", "1", "0")}))
    End Function

    ''' <summary>Request: Mandant|UserID|site ID (a Values row with Key Standort). Reply empty.</summary>
    <Script("BS00_SET_USER_STANDORT")>
    Function SetStandort(ByVal r As Request) As String
        Dim user As DataRow = SessionUser(r)
        If Find("Values", "Key", "Standort", "ID", r.Arg(2)) Is Nothing Then
            Throw New Refusal("Unbekannter Standort " & r.Arg(2))
        End If
        SetText(user, "Standort", r.Arg(2))
        Return ""
    End Function

    ''' <summary>
    ''' Request (no prefix): the client's Log table as CSV, Type;UserId;ProcessId;TransDate;Message;Id.
    ''' Stores each row once per Id; reply: the number of rows newly stored.
    ''' </summary>
    <Script("BS00_SET_USER_LOG")>
    Function SetUserLog(ByVal r As Request) As String
        Dim columns As String() = {"Type", "UserId", "ProcessId", "TransDate", "Message", "Id"}
        Table("UserLog", columns)
        Dim added As Integer = 0
        For Each row As Dictionary(Of String, String) In ParseCsv(r.Raw)
            If Find("UserLog", "Id", row("Id")) IsNot Nothing Then Continue For
            AddRow("UserLog", columns.SelectMany(Function(c) New String() {c, If(row.ContainsKey(c), row(c), "")}).ToArray())
            added += 1
        Next
        Return added.ToString()
    End Function

    ''' <summary>
    ''' Request (no prefix): ||client version|MAC. Reply, seven fields: Version | Clientversion |
    ''' Softwarekey | Preisverbindliches | Clientsoftware | | DLS, Version from ClientVersion.
    ''' </summary>
    <Script("BRASAVIO_GET_VERSION")>
    Function GetVersion(ByVal r As Request) As String
        Dim v As DataRow = Rows("ClientVersion")(0)
        Return String.Join("|", Text(v, "Version"), r.Arg(2), Text(v, "Softwarekey"), Text(v, "Preisverbindlich"),
                           Text(v, "Clientsoftware"), "", Text(v, "DLS"))
    End Function

    ''' <summary>The status screen's server test (web method ExecuteScript): reply the server's clock.</summary>
    <Script("911")>
    Function ServerTest(ByVal r As Request) As String
        Return Now.ToString("yyyy-MM-dd HH:mm:ss")
    End Function

    ''' <summary>The user of a Mandant|UserID request; refuses an unknown user or a foreign Mandant.</summary>
    Public Function SessionUser(ByVal r As Request) As DataRow
        Dim user As DataRow = Find("User", "Login", r.Arg(1), "Mandant", r.Arg(0))
        If user Is Nothing Then Throw New Refusal("Unbekannter Benutzer " & r.Arg(1))
        Return user
    End Function

End Module
