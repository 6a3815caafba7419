' Stand-in server's data: ServerData.xml read into a DataSet (one table per element name, one
' String column per attribute), changed in memory as the client books; with the order and
' position steps the workflows share.
Imports System.Globalization
Imports System.Text

Public Module Store
    Public Data As New DataSet("ServerData")

    Public Sub Load(ByVal fileName As String)
        Dim ds As New DataSet("ServerData")
        ds.ReadXml(fileName, XmlReadMode.InferSchema)
        Data = ds
    End Sub

    ''' <summary>The table, created with the given columns when the data file has none.</summary>
    Public Function Table(ByVal name As String, ByVal ParamArray columns As String()) As DataTable
        Dim t As DataTable = Data.Tables(name)
        If t Is Nothing Then t = Data.Tables.Add(name)
        For Each c As String In columns
            If Not t.Columns.Contains(c) Then t.Columns.Add(c, GetType(String))
        Next
        Return t
    End Function

    ''' <summary>Rows whose columns equal the given values: Rows("User", "Login", "9").</summary>
    Public Function Rows(ByVal tableName As String, ByVal ParamArray columnValues As String()) As List(Of DataRow)
        Dim result As New List(Of DataRow)
        Dim t As DataTable = Data.Tables(tableName)
        If t Is Nothing Then Return result
        For Each r As DataRow In t.Rows
            Dim match As Boolean = True
            For i As Integer = 0 To columnValues.Length - 2 Step 2
                If Not t.Columns.Contains(columnValues(i)) OrElse Not String.Equals(Text(r, columnValues(i)), columnValues(i + 1), StringComparison.OrdinalIgnoreCase) Then
                    match = False
                    Exit For
                End If
            Next
            If match Then result.Add(r)
        Next
        Return result
    End Function

    ''' <summary>The first matching row, or Nothing.</summary>
    Public Function Find(ByVal tableName As String, ByVal ParamArray columnValues As String()) As DataRow
        Dim found As List(Of DataRow) = Rows(tableName, columnValues)
        If found.Count = 0 Then Return Nothing
        Return found(0)
    End Function

    ''' <summary>Adds a row from column/value pairs, adding missing columns.</summary>
    Public Function AddRow(ByVal tableName As String, ByVal ParamArray columnValues As String()) As DataRow
        Dim t As DataTable = Table(tableName)
        Dim r As DataRow = t.NewRow()
        For i As Integer = 0 To columnValues.Length - 2 Step 2
            If Not t.Columns.Contains(columnValues(i)) Then t.Columns.Add(columnValues(i), GetType(String))
            r(columnValues(i)) = columnValues(i + 1)
        Next
        t.Rows.Add(r)
        Return r
    End Function

    ''' <summary>A column's value as text; "" for DBNull or a missing column.</summary>
    Public Function Text(ByVal row As DataRow, ByVal column As String) As String
        If row Is Nothing OrElse Not row.Table.Columns.Contains(column) OrElse row.IsNull(column) Then Return ""
        Return CStr(row(column))
    End Function

    ''' <summary>Sets a column, adding it to the table when it is missing.</summary>
    Public Sub SetText(ByVal row As DataRow, ByVal column As String, ByVal value As String)
        If Not row.Table.Columns.Contains(column) Then row.Table.Columns.Add(column, GetType(String))
        row(column) = value
    End Sub

    ''' <summary>A quantity as the client sends it, with ',' or '.' as the decimal mark; "" is 0.</summary>
    Public Function Dec(ByVal s As String) As Decimal
        If String.IsNullOrEmpty(s) Then Return 0D
        Return Decimal.Parse(s.Trim().Replace(","c, "."c), NumberStyles.Number, CultureInfo.InvariantCulture)
    End Function

    ''' <summary>A quantity as the server sends it: '.' as the decimal mark, no trailing zeros.</summary>
    Public Function Num(ByVal d As Decimal) As String
        Return d.ToString("0.###", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' ';'-delimited CSV with a header line and CRLF line ends, the form the client's
    ''' CsvAdapter reads: one line per row, the columns in the given order.
    ''' </summary>
    Public Function Csv(ByVal columns As String(), ByVal rows As IEnumerable(Of String())) As String
        Dim sb As New StringBuilder(String.Join(";", columns))
        For Each values As String() In rows
            sb.Append(vbCrLf).Append(String.Join(";", values))
        Next
        Return sb.ToString()
    End Function

    ''' <summary>CSV of data rows, taking the named columns of each row.</summary>
    Public Function Csv(ByVal columns As String(), ByVal rows As IEnumerable(Of DataRow)) As String
        Return Csv(columns, rows.Select(Function(r) columns.Select(Function(c) Text(r, c)).ToArray()))
    End Function

    ''' <summary>Parses a CSV body the client sends (header line, ';' or the given delimiter).</summary>
    Public Function ParseCsv(ByVal csv As String, Optional ByVal delimiter As Char = ";"c) As List(Of Dictionary(Of String, String))
        Dim result As New List(Of Dictionary(Of String, String))
        Dim lines As String() = csv.Replace(vbCr, "").Split(New Char() {ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
        If lines.Length = 0 Then Return result
        Dim header As String() = lines(0).Split(delimiter)
        For i As Integer = 1 To lines.Length - 1
            Dim values As String() = lines(i).Split(delimiter)
            Dim row As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For c As Integer = 0 To header.Length - 1
                row(header(c)) = If(c < values.Length, values(c), "")
            Next
            result.Add(row)
        Next
        Return result
    End Function

    ''' <summary>The order head with this RefIdKopf, refused as "name RefIdKopf unbekannt" when there is none.</summary>
    Public Function Auftragskopf(ByVal tableName As String, ByVal refIdKopf As String, ByVal name As String) As DataRow
        Dim kopf As DataRow = Find(tableName, "RefIdKopf", refIdKopf)
        If kopf Is Nothing Then Throw New Refusal(name & " " & refIdKopf & " unbekannt")
        Return kopf
    End Function

    ''' <summary>
    ''' Reserves the order head (found by its number) for the user: "" when done, NOK1 when there is
    ''' none, NOK2 when it is not open or another user holds it.
    ''' </summary>
    Public Function Reservieren(ByVal kopf As DataRow, ByVal benutzer As String) As String
        If kopf Is Nothing Then Return "NOK1"
        Dim halter As String = Text(kopf, "Benutzer")
        If Text(kopf, "Status") <> "offen" OrElse (halter <> "" AndAlso halter <> benutzer) Then Return "NOK2"
        SetText(kopf, "Benutzer", benutzer)
        Return ""
    End Function

    ''' <summary>Releases the order head and sets its status when none of its positions in posTable is unfinished. Reply: OK.</summary>
    Public Function Beenden(ByVal kopf As DataRow, ByVal posTable As String, ByVal status As String) As String
        SetText(kopf, "Benutzer", "")
        If Rows(posTable, "RefIdKopf", Text(kopf, "RefIdKopf"), "Finished", "0").Count = 0 Then SetText(kopf, "Status", status)
        Return "OK"
    End Function

    ''' <summary>
    ''' The position, refused as "posName RefIdPos unbekannt" when it is unknown or (refIdKopf given)
    ''' of another order, as "auftrag zu Position RefIdPos ist nicht offen" when its order is not open.
    ''' </summary>
    Public Function OffenePos(ByVal posTable As String, ByVal posName As String, ByVal refIdPos As String, ByVal kopfTable As String,
                              ByVal kopfName As String, ByVal auftrag As String, Optional ByVal refIdKopf As String = Nothing) As DataRow
        Dim pos As DataRow = Find(posTable, "RefIdPos", refIdPos)
        If pos Is Nothing OrElse (refIdKopf IsNot Nothing AndAlso Text(pos, "RefIdKopf") <> refIdKopf) Then
            Throw New Refusal(posName & " " & refIdPos & " unbekannt")
        End If
        If Text(Auftragskopf(kopfTable, Text(pos, "RefIdKopf"), kopfName), "Status") <> "offen" Then
            Throw New Refusal(auftrag & " zu Position " & refIdPos & " ist nicht offen")
        End If
        Return pos
    End Function

    ''' <summary>
    ''' CSV of order positions in the given columns: ArtikelBez1, ArtikelBez2, SNPflicht, EttPflicht
    ''' and BME from the position's article, IstMenge as a number, the others from the position.
    ''' </summary>
    Public Function PosCsv(ByVal columns As String(), ByVal positions As IEnumerable(Of DataRow)) As String
        Return Csv(columns, positions.Select(
                   Function(p)
                       Dim art As DataRow = Find("Artikel", "ArtikelNr", Text(p, "ArtikelNr"))
                       Return columns.Select(Function(c) PosWert(p, art, c)).ToArray()
                   End Function))
    End Function

    Private Function PosWert(ByVal p As DataRow, ByVal art As DataRow, ByVal column As String) As String
        Select Case column
            Case "ArtikelBez1" : Return Text(art, "Bez1")
            Case "ArtikelBez2" : Return Text(art, "Bez2")
            Case "SNPflicht", "EttPflicht", "BME" : Return Text(art, column)
            Case "IstMenge" : Return Num(Dec(Text(p, column)))
        End Select
        Return Text(p, column)
    End Function

    ''' <summary>
    ''' A SET_PRINT request, Mandant|UserID|RefIdKopf|RefIdPos|AnzSN|AnzEtt|Drucker|TransGuid: records
    ''' the print job in Druckauftrag, once per TransGuid; refuses a position of posTable not in the
    ''' order ("posName RefIdPos unbekannt") and, with checkPrinter, an unknown printer. Reply: OK.
    ''' </summary>
    Public Function Druckauftrag(ByVal r As Request, ByVal posTable As String, ByVal posName As String, ByVal checkPrinter As Boolean) As String
        Return Once(r.Arg(7), Function()
                                  Dim pos As DataRow = Find(posTable, "RefIdKopf", r.Arg(2), "RefIdPos", r.Arg(3))
                                  If pos Is Nothing Then Throw New Refusal(posName & " " & r.Arg(3) & " unbekannt")
                                  If checkPrinter AndAlso Find("Values", "Key", "Printer", "ID", r.Arg(6)) Is Nothing Then
                                      Throw New Refusal("Drucker " & r.Arg(6) & " unbekannt")
                                  End If
                                  AddRow("Druckauftrag", "Skript", r.Script, "RefIdKopf", r.Arg(2), "RefIdPos", r.Arg(3),
                                         "ArtikelNr", Text(pos, "ArtikelNr"), "AnzSN", r.Arg(4), "AnzEtt", r.Arg(5),
                                         "Drucker", r.Arg(6), "Benutzer", r.Arg(1))
                                  Return "OK"
                              End Function)
    End Function
End Module
