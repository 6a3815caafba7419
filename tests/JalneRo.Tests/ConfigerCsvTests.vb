Imports DalleTro.Configuration
Imports DalleTro.Data

''' <summary>
''' Configer and CsvAdapter, the settings file and the CSV conversion the client relies on.
''' </summary>
Public Class ConfigerCsvTests

    ''' <summary>A new typed DtSt.ELInfo table of the client, as frmBS4 fills it.</summary>
    Private Shared Function NewELInfo() As DataTable
        Return New JalneRo.DtSt().ELInfo
    End Function

    <Fact>
    Public Sub Configer_RoundTrip()
        ' The GUID name gives every run its own file, and the Finally block deletes it even when
        ' an assert fails.
        Dim File As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".xml")
        Try
            ' The file does not exist yet when Load is called here, so the settings start empty.
            Dim Cfg As New Configer(File, "General")
            Cfg.Load()
            Cfg("Language") = "de"
            Cfg("IP", "Communication") = "127.0.0.1"
            Cfg.Save()

            Dim Again As New Configer(File, "General")
            Again.Load()
            Assert.Equal("de", Again("Language"))
            ' The third argument is only a fallback. The stored "de" wins over "en", while the
            ' missing key in 222 and the missing section in 223 give the fallback, and with no
            ' fallback (224) a missing key reads as "".
            Assert.Equal("de", Again("Language", "General", "en"))
            Assert.Equal("127.0.0.1", Again("IP", "Communication", "192.0.2.1"))
            Assert.Equal("0", Again("Mandant", "General", "0"))
            Assert.Equal("1.0", Again("Version", "Missing", "1.0"))
            Assert.Equal("", Again("Missing"))
            Dim Sections As New List(Of String)
            For Each Node As Xml.XmlNode In Again.Document.DocumentElement.ChildNodes
                Sections.Add(Node.Name)
            Next
            ' Sections are child elements of the root, in the order they were first written.
            Assert.Equal(New String() {"General", "Communication"}, Sections.ToArray())
            ' Each setting is an attribute of its section element.
            Assert.Equal("127.0.0.1", Again.Document.DocumentElement("Communication").Attributes("IP").Value)
        Finally
            IO.File.Delete(File)
        End Try
    End Sub

    <Fact>
    Public Sub CsvToTable_FillsExistingTableByName()
        Dim Adapter As New CsvAdapter With {.Delimiter = ";"c}
        Dim Table As DataTable = NewELInfo()
        ' This row keeps its place, because CsvToTable appends rows to the given table rather than
        ' replacing them, so the count below is 1 + 2 = 3.
        Table.Rows.Add("X", "0", "1", "ST")

        ' Server replies end lines with CrLf; Lf alone and a trailing line end are read too.
        Adapter.CsvToTable("BME;LO;Extra;LP;Menge" & vbCrLf & "ST;L1;e;P1;5" & vbLf & "KG;L2;e;P2;1.5" & vbCrLf, Table)

        Assert.Equal(3, Table.Rows.Count)
        Assert.Equal("X", Table.Rows(0)("LO"))
        ' Values are matched to columns by header name: "Extra" has no column and is dropped, and
        ' the rest land in the table's order LO, LP, Menge, BME.
        Assert.Equal(New Object() {"L1", "P1", "5", "ST"}, Table.Rows(1).ItemArray)
        Assert.Equal(New Object() {"L2", "P2", "1.5", "KG"}, Table.Rows(2).ItemArray)
    End Sub

    <Fact>
    Public Sub CsvToTable_HeaderOnlyOrEmptyGivesNoRows()
        Dim Adapter As New CsvAdapter With {.Delimiter = ";"c}

        ' With no table given, one column is made per header field, typed String.
        Dim Table As DataTable = Adapter.CsvToTable("Name;Status")
        Assert.Equal(2, Table.Columns.Count)
        Assert.Equal(GetType(String), Table.Columns("Status").DataType)
        Assert.Equal(0, Table.Rows.Count)

        Table = Adapter.CsvToTable("Name;Status" & vbCrLf & "MDE_MENU_EL;1")
        Assert.Equal("1", Table.Rows(0)("Status"))

        Table = NewELInfo()
        Adapter.CsvToTable("LO;LP;Menge;BME" & vbCrLf, Table)
        Adapter.CsvToTable("", Table)
        ' Neither a header line with a trailing line end nor an empty string adds a row.
        Assert.Equal(0, Table.Rows.Count)
        Assert.Equal(0, Adapter.CsvToTable("").Rows.Count)
    End Sub

    <Fact>
    Public Sub TableToCSV_WritesHeaderAndRows()
        Dim Adapter As New CsvAdapter With {.Delimiter = ";"c}
        Dim Table As DataTable = NewELInfo()
        ' An empty table writes only its header, with no line end after it.
        Assert.Equal("LO;LP;Menge;BME", Adapter.TableToCSV(Table))

        Table.Rows.Add("L1", "P1", "5", "ST")
        ' A Nothing cell writes an empty field, giving "L2;P2;;KG".
        Table.Rows.Add("L2", "P2", Nothing, "KG")
        Adapter.WindowsEndOfLine = False
        Dim Csv As String = Adapter.TableToCSV(Table)
        Assert.Equal("LO;LP;Menge;BME" & vbLf & "L1;P1;5;ST" & vbLf & "L2;P2;;KG", Csv)
        Adapter.WindowsEndOfLine = True
        ' WindowsEndOfLine only changes the separator between lines; the fields stay the same.
        Assert.Equal(Csv.Replace(vbLf, vbCrLf), Adapter.TableToCSV(Table))

        ' What the client sends reads back into the same table.
        Dim Copy As DataTable = NewELInfo()
        Adapter.CsvToTable(Csv, Copy)
        Assert.Equal(Table.Rows(0).ItemArray, Copy.Rows(0).ItemArray)
    End Sub

End Class
