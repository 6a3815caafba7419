Imports System.Data
Imports System.Text

Namespace Global.DalleTro.Data

  ''' <summary>
  ''' Converts between delimited text and DataTables. The first line holds the column names, each
  ''' further line one row. Lines may end with CrLf or Lf; empty lines are skipped.
  ''' </summary>
  Public Class CsvAdapter

    Private cDelimiter As Char = ";"c
    Private bWindowsEndOfLine As Boolean = True

    ''' <summary>
    ''' Separator between the values of a line.
    ''' </summary>
    Public Property Delimiter() As Char
      Get
        Return cDelimiter
      End Get
      Set(ByVal Value As Char)
        cDelimiter = Value
      End Set
    End Property

    ''' <summary>
    ''' True: TableToCSV ends lines with CrLf, False: with Lf. Reading accepts both.
    ''' </summary>
    Public Property WindowsEndOfLine() As Boolean
      Get
        Return bWindowsEndOfLine
      End Get
      Set(ByVal Value As Boolean)
        bWindowsEndOfLine = Value
      End Set
    End Property

    ''' <summary>
    ''' Builds a new table with one String column per name of the header line. An empty text
    ''' gives a table without columns, a header alone a table without rows.
    ''' </summary>
    Public Function CsvToTable(ByVal Csv As String) As DataTable
      Dim Table As New DataTable
      Dim Lines As String() = GetLines(Csv)
      If Lines.Length > 0 Then
        For Each Name As String In Lines(0).Split(cDelimiter)
          Table.Columns.Add(Name, GetType(String))
        Next
      End If
      CsvToTable(Csv, Table)
      Return Table
    End Function

    ''' <summary>
    ''' Adds the rows to an existing (typed) table, matching the values by column name. Columns
    ''' the table does not have are skipped. The table is not cleared first.
    ''' </summary>
    Public Sub CsvToTable(ByVal Csv As String, ByVal Table As DataTable)
      Dim Lines As String() = GetLines(Csv)
      If Lines.Length = 0 Then Exit Sub
      Dim Names As String() = Lines(0).Split(cDelimiter)
      For i As Integer = 1 To Lines.Length - 1
        Dim Values As String() = Lines(i).Split(cDelimiter)
        Dim Row As DataRow = Table.NewRow
        For c As Integer = 0 To Math.Min(Names.Length, Values.Length) - 1
          If Table.Columns.Contains(Names(c)) Then Row(Names(c)) = Values(c)
        Next
        Table.Rows.Add(Row)
      Next
    End Sub

    ''' <summary>
    ''' Header line with the column names, then one line per row, separated by the line end that
    ''' WindowsEndOfLine chooses. No line end follows the last line.
    ''' </summary>
    Public Function TableToCSV(ByVal Table As DataTable) As String
      Dim EndOfLine As String = IIf(bWindowsEndOfLine, vbCrLf, vbLf)
      Dim Values(Table.Columns.Count - 1) As String
      For c As Integer = 0 To Values.Length - 1
        Values(c) = Table.Columns(c).ColumnName
      Next
      Dim Csv As New StringBuilder(String.Join(cDelimiter, Values))
      For Each Row As DataRow In Table.Rows
        For c As Integer = 0 To Values.Length - 1
          Values(c) = Row(c).ToString
        Next
        Csv.Append(EndOfLine).Append(String.Join(cDelimiter, Values))
      Next
      Return Csv.ToString
    End Function

    Private Function GetLines(ByVal Csv As String) As String()
      If Csv = "" Then Return New String() {}
      Return Csv.Replace(vbCr, "").Split(New Char() {ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

  End Class

End Namespace
