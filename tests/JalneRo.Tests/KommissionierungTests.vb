Imports JalneRo

''' <summary>
''' Kommissionierung (frmBS15-17: collect, pick, pause, end) and Konfiguration (frmBS18-23: assign
''' component serials, remove one, end the order), from the menu through the forms to the server.
''' </summary>
<Collection("App")>
Public Class KommissionierungTests

    ''' <summary>
    ''' Reads the column of the first server row where key equals value. It throws if no row
    ''' matches, and an empty cell reads as "".
    ''' </summary>
    Private Shared Function Server(ByVal table As String, ByVal key As String, ByVal value As String, ByVal column As String) As String
        Return ServerRows(table, key, value)(0)(column).ToString()
    End Function

    <Fact>
    Public Sub NotesAreCollectedRefusedAndCancelled()
        App.Login("meier", "meier1")
        Dim f As frmBS15 = MAIN.frmBS15
        Ui(Sub()
               Click(MAIN.frmMenu.btnKOML)
               ' Scanning a delivery note collects it, and the server records the user on it.
               Scan(f.txtLSNr, "800101")
           End Sub)
        Assert.Equal("meier", Server("KOLieferschein", "AuftragsNr", "800101", "Benutzer"))
        Assert.Equal("Lieferschein bereits erfasst.", Said(Sub() Scan(f.txtLSNr, "800101")))
        Assert.Equal("Lieferschein nicht gefunden.", Said(Sub() Scan(f.txtLSNr, "999999")))
        Assert.Equal("Lieferschein hat falschen Status.", Said(Sub() Scan(f.txtLSNr, "800104")))
        ' Only the first scan of 800101 added a position; the refused scans added none.
        Assert.Equal(1, f.smlPos.Items.Count)

        Ui(Sub() Click(f.btnOKML))
        Assert.Equal("Artikel nicht in der Kommissionierliste.", Said(Sub() Scan(MAIN.frmBS16.txtArtNr, "999999")))
        ' Nothing picked: "Beenden" goes back without telling the server, the note stays collected.
        Ui(Sub() Click(MAIN.frmBS16.btnExitML))
        Assert.Same(f, MAIN.ActiveWindow)
        Assert.Equal("meier", Server("KOLieferschein", "AuftragsNr", "800101", "Benutzer"))

        ' Cancel releases the note: the server clears its user and the local KOKopf table is
        ' emptied.
        Ui(Sub() Click(f.btnCancelML))
        Assert.Same(MAIN.frmMenu, MAIN.ActiveWindow)
        Assert.Equal("", Server("KOLieferschein", "AuftragsNr", "800101", "Benutzer"))
        Assert.Equal(0, MAIN.Data.KOKopf.Count)
    End Sub

    ''' <summary>Books a quantity to the planned bin through frmBS17, answering its questions.</summary>
    Private Shared Function Pick(ByVal artNr As String, ByVal menge As String, ByVal ParamArray answers As String()) As List(Of String)
        ' The article scan opens frmBS17, which is checked before the save runs under Answering.
        ' Answering returns the text of each question in order, or an empty list when none is
        ' asked.
        Ui(Sub() Scan(MAIN.frmBS16.txtArtNr, artNr))
        Assert.Same(MAIN.frmBS17, MAIN.ActiveWindow)
        Return Answering(Sub()
                             MAIN.frmBS17.txtMenge.Text = menge
                             MAIN.frmBS17.txtLP.Text = "C030301001"
                             Click(MAIN.frmBS17.btnSaveML)
                         End Sub, answers)
    End Function

    <Fact>
    Public Sub PositionsArePickedFullAndShortPausedTakenUpAndEnded()
        App.Login("meier", "meier1")
        Ui(Sub()
               Click(MAIN.frmMenu.btnKOML)
               Scan(MAIN.frmBS15.txtLSNr, "800102")
               Click(MAIN.frmBS15.btnOKML)
           End Sub)
        ' 1 of 4 picked before: the open 3 finish the line without a question.
        Assert.Empty(Pick("400420", "3"))
        Assert.Same(MAIN.frmBS16, MAIN.ActiveWindow)
        ' IstMenge is 1 before plus 3 now = 4, and the line is marked finished.
        Assert.Equal({"4", "1"}, {Server("KOLieferscheinPos", "RefIdPos", "KO000402-10", "IstMenge"), Server("KOLieferscheinPos", "RefIdPos", "KO000402-10", "Finished")})
        Assert.Equal("6", Server("Bestand", "ArtikelNr", "400420", "Menge"))
        ' The finished line leaves the list, so one position is left.
        Assert.Equal(1, MAIN.frmBS16.smlPos.Items.Count)

        Ui(Sub() Click(MAIN.frmBS16.btnPauseML))
        Assert.Same(MAIN.frmBS15, MAIN.ActiveWindow)
        ' Pausing sets the note's status to "pausiert" and clears its user, so it can be taken up
        ' again.
        Assert.Equal({"pausiert", ""}, {Server("KOLieferschein", "AuftragsNr", "800102", "Status"), Server("KOLieferschein", "AuftragsNr", "800102", "Benutzer")})

        ' Taken up again, the finished line stays hidden; 1 of 2 is short and asked for.
        Ui(Sub()
               Scan(MAIN.frmBS15.txtLSNr, "800102")
               Click(MAIN.frmBS15.btnOKML)
           End Sub)
        Assert.Equal(1, MAIN.frmBS16.smlPos.Items.Count)
        ' Booking 1 of 2 asks a question about the Soll-Menge; "Ja" books the short quantity and
        ' leaves the line unfinished.
        Assert.Contains("Soll-Menge", Pick("500500", "1", "Ja")(0))
        Assert.Equal({"1", "0"}, {Server("KOLieferscheinPos", "RefIdPos", "KO000402-20", "IstMenge"), Server("KOLieferscheinPos", "RefIdPos", "KO000402-20", "Finished")})

        ' A line is open: "Nein" stays, "Ja" ends the picking.
        Answering(Sub() Click(MAIN.frmBS16.btnExitML), "Nein")
        Assert.Same(MAIN.frmBS16, MAIN.ActiveWindow)
        ' This second exit is answered "Ja": it closes the note on the server and empties the
        ' local KOPos table.
        Assert.Contains("offene Positionen", Answering(Sub() Click(MAIN.frmBS16.btnExitML), "Ja")(0))
        Assert.Same(MAIN.frmBS15, MAIN.ActiveWindow)
        Assert.Equal("abgeschlossen", Server("KOLieferschein", "AuftragsNr", "800102", "Status"))
        Assert.Equal(0, MAIN.Data.KOPos.Count)
        ' Leaves frmBS15 through Cancel, as the first test does.
        Ui(Sub() Click(MAIN.frmBS15.btnCancelML))
    End Sub

    <Fact>
    Public Sub ComponentSerialsAreAssignedOneRemovedAsDefectiveAndTheOrderEnded()
        App.Login("meier", "meier1")
        Ui(Sub()
               Click(MAIN.frmMenu.btnKOFML)
               Scan(MAIN.frmBS18.txtAuf, "900101")
               ' 400400 needs a serial, so the scan opens frmBS20 for the main serial.
               Scan(MAIN.frmBS19.txtArtNr, "400400")
           End Sub)
        Assert.Same(MAIN.frmBS20, MAIN.ActiveWindow)
        Ui(Sub()
               Scan(MAIN.frmBS20.txtSn, "T10000002")
               Scan(MAIN.frmBS21.txtArtNr, "400410")
               Scan(MAIN.frmBS22.txtSn, "WL1000001")
               Scan(MAIN.frmBS22.txtSn, "WL1000002")
               ' The third scan repeats WL1000002, which opens frmBS23 to take that serial out.
               Scan(MAIN.frmBS22.txtSn, "WL1000002")
           End Sub)
        ' A serial scanned again is taken out: to bin 01/B0202010, defective.
        Assert.Same(MAIN.frmBS23, MAIN.ActiveWindow)
        Ui(Sub()
               MAIN.frmBS23.txtZLO.Text = "01"
               MAIN.frmBS23.txtZLP.Text = "B0202010"
               ' The checkbox marks the removed serial defective, which shows up as Defekt "1" in
               ' both Seriennummer and KOFAusbau.
               MAIN.frmBS23.cbxDefML.Checked = True
               Click(MAIN.frmBS23.btnSaveML)
           End Sub)
        Assert.Same(MAIN.frmBS22, MAIN.ActiveWindow)
        Assert.Equal({"WL1000001"}, MAIN.frmBS22.lstSn.Items.Cast(Of String)())

        Ui(Sub()
               ' The server checks below come after both exits, when the screen is back on
               ' frmBS19.
               Click(MAIN.frmBS22.btnExitML)
               Click(MAIN.frmBS21.btnExitML)
           End Sub)
        Assert.Same(MAIN.frmBS19, MAIN.ActiveWindow)
        Assert.Equal("T10000002", Server("KOFStueckliste", "SnNrKomp", "WL1000001", "SnNrHaupt"))
        Assert.Equal("verbaut", Server("Seriennummer", "SN", "WL1000001", "Status"))
        ' The removed serial is back in the store at the bin given in frmBS23, flagged defective.
        Assert.Equal({"Lager", "B0202010", "1"}, {Server("Seriennummer", "SN", "WL1000002", "Status"), Server("Seriennummer", "SN", "WL1000002", "LP"), Server("Seriennummer", "SN", "WL1000002", "Defekt")})
        Assert.Equal("1", Server("KOFAusbau", "SnNr", "WL1000002", "Defekt"))

        ' Ending releases the order; one of two components built in keeps it open.
        Ui(Sub() Click(MAIN.frmBS19.btnBackML))
        Assert.Same(MAIN.frmBS18, MAIN.ActiveWindow)
        ' Back on frmBS18 the order is open again with no user.
        Assert.Equal({"offen", ""}, {Server("KOFAuftrag", "AuftragsNr", "900101", "Status"), Server("KOFAuftrag", "AuftragsNr", "900101", "Benutzer")})
    End Sub

    <Fact>
    Public Sub ConfigurationRefusesUnknownOrdersArticlesAndSerialsOfAnotherArticle()
        App.Login("meier", "meier1")
        Ui(Sub() Click(MAIN.frmMenu.btnKOFML))
        Assert.Equal("Lagerauftrag nicht gefunden.", Said(Sub() Scan(MAIN.frmBS18.txtAuf, "999999")))
        Ui(Sub() Scan(MAIN.frmBS18.txtAuf, "900101"))
        Assert.Equal("Artikel nicht im Lagerauftrag.", Said(Sub() Scan(MAIN.frmBS19.txtArtNr, "999999")))
        ' 400420 is in the order but needs no serial, so it is refused.
        Assert.Equal("Artikel ohne Seriennummernpflicht.", Said(Sub() Scan(MAIN.frmBS19.txtArtNr, "400420")))
        ' A label with the serial skips frmBS20.
        Ui(Sub() Scan(MAIN.frmBS19.txtArtNr, "Terminal|400400||T10000001"))
        Assert.Equal("Komponente ohne Seriennummernpflicht.", Said(Sub() Scan(MAIN.frmBS21.txtArtNr, "400420")))
        Ui(Sub() Scan(MAIN.frmBS21.txtArtNr, "400410"))
        ' The label's article field, 400420, differs from the scanned component 400410, so the
        ' serial is refused.
        Assert.Equal("Seriennummer gehört zu einem anderen Artikel.", Said(Sub() Scan(MAIN.frmBS22.txtSn, "Netzteil|400420||NT1")))
        Ui(Sub()
               Scan(MAIN.frmBS22.txtSn, "HS2000001")
               Click(MAIN.frmBS22.btnExitML)
           End Sub)
        ' HS2000001 was taken into the list without a check; the server refuses it only when
        ' frmBS21 is left.
        Assert.Equal("Seriennummer HS2000001 zu Artikel 400410 unbekannt", Said(Sub() Click(MAIN.frmBS21.btnExitML)))
        ' The server refused the scanner's serial: the screen stays until it is taken out again.
        Assert.Same(MAIN.frmBS21, MAIN.ActiveWindow)
        Ui(Sub()
               Scan(MAIN.frmBS21.txtArtNr, "400410")
               ' Scanning the same serial again opens frmBS23 to take it out; the defective box
               ' stays unchecked here.
               Scan(MAIN.frmBS22.txtSn, "HS2000001")
               MAIN.frmBS23.txtZLO.Text = "01"
               MAIN.frmBS23.txtZLP.Text = "B0202010"
               Click(MAIN.frmBS23.btnSaveML)
               Click(MAIN.frmBS22.btnExitML)
               Click(MAIN.frmBS21.btnExitML)
           End Sub)
        Assert.Same(MAIN.frmBS19, MAIN.ActiveWindow)
        ' With the only component taken out, no bill-of-material row exists for main serial
        ' T10000001.
        Assert.Empty(ServerRows("KOFStueckliste", "SnNrHaupt", "T10000001"))
        Ui(Sub() Click(MAIN.frmBS19.btnBackML))
        ' Going back still releases the order by clearing its user.
        Assert.Equal("", Server("KOFAuftrag", "AuftragsNr", "900101", "Benutzer"))
    End Sub
End Class
