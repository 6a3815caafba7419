Imports JalneRo

''' <summary>The Versand jobs (frmBS24 to frmBS27) and the Inventur jobs (frmBS28 to frmBS30).</summary>
<Collection("App")>
Public Class VersandTests

    <Fact>
    Public Sub ShipsSerialsByScanAndPalletPrintsLabelsShipsAQuantityAndEndsTheOrder()
        App.Login("meier", "meier1")
        ' Order VA000201 goes to its positions, and article 100100 leads to serial entry.
        ' HS2000023 is scanned, and then the pallet label adds the other serials, so the count
        ' reads 3/3.
        Ui(Sub()
               Click(MAIN.frmMenu.btnVEML)
               Scan(MAIN.frmBS24.txtAuf, "VA000201")
               Scan(MAIN.frmBS25.txtArtNr, "100100")
               Scan(MAIN.frmBS26.txtSn, "HS2000023")
               Scan(MAIN.frmBS26.txtSn, "PAL0003")
           End Sub)
        Assert.Equal("3/3", MAIN.frmBS26.lblMenge.Text)
        Ui(Sub()
               Click(MAIN.frmBS26.btnSNML)
               MAIN.frmBS26a.txtAnzSN.Text = "3"
               MAIN.frmBS26a.txtAnzEtt.Text = "2"
               MAIN.frmBS26a.cboPrinter.SelectedIndex = 1
               Click(MAIN.frmBS26a.btnPrintML)
           End Sub)
        ' The print job holds 3 serials and 2 labels on the printer chosen at index 1. The three
        ' serials stay listed after printing.
        Assert.Single(ServerRows("Druckauftrag", "RefIdPos", "VE000601-10", "AnzSN", "3", "AnzEtt", "2", "Drucker", "KWX3"))
        Assert.Equal(3, MAIN.frmBS26.lstSn.Items.Count)
        ' stock reads the bin quantity again on each call. Saving three shipped serials must lower
        ' it by exactly 3, for example from 10 to 7.
        Dim stock As Func(Of Decimal) = Function() CDec(ServerRows("Bestand", "ArtikelNr", "100100", "LP", "A0101020")(0)("Menge"))
        Dim before As Decimal = stock()
        Ui(Sub() Click(MAIN.frmBS26.btnSaveML))
        Assert.All({"HS2000021", "HS2000022", "HS2000023"}, Sub(sn) Assert.Equal("Versendet", ServerRows("Seriennummer", "SN", sn)(0)("Status")))
        Assert.Equal(before - 3, stock())
        ' Only the 200200 line is left open once the serial position is shipped.
        Assert.Equal(1, MAIN.frmBS25.smlPos.Items.Count)
        ' With a line still open, "Nein" keeps the order on screen.
        Answering(Sub() Click(MAIN.frmBS25.btnExitML), "Nein")
        Assert.Same(MAIN.frmBS25, MAIN.ActiveWindow)

        ' 4 of 10: the question comes; "Nein" books nothing, "Ja" books 4; then 6 more without a question.
        Ui(Sub()
               Scan(MAIN.frmBS25.txtArtNr, "200200")
               MAIN.frmBS27.txtMenge.Text = "4"
           End Sub)
        ' Saving 4 below the target asks a question containing Soll-Menge. Nein books nothing, so
        ' IstMenge stays 0, and Ja then books 4.
        Assert.Contains("Soll-Menge", Answering(Sub() Click(MAIN.frmBS27.btnSaveML), "Nein")(0))
        Assert.Equal("0", ServerRows("VersandPos", "RefIdPos", "VE000601-20")(0)("IstMenge"))
        Answering(Sub() Click(MAIN.frmBS27.btnSaveML), "Ja")
        Assert.Equal("4", ServerRows("VersandPos", "RefIdPos", "VE000601-20")(0)("IstMenge"))
        ' The second scan books the remaining 6 with no question, since 4 + 6 reaches the target
        ' of 10. The exit then finds no open line and marks the order versendet.
        Ui(Sub()
               Scan(MAIN.frmBS25.txtArtNr, "200200")
               MAIN.frmBS27.txtMenge.Text = "6"
               Click(MAIN.frmBS27.btnSaveML)
               Click(MAIN.frmBS25.btnExitML)
           End Sub)
        Assert.Same(MAIN.frmBS24, MAIN.ActiveWindow)
        Assert.Equal("versendet", ServerRows("Versandauftrag", "RefIdKopf", "VE000601")(0)("Status"))
    End Sub

    <Fact>
    Public Sub VersandRefusesUnknownOrdersAndEmptyDoubleOrForeignSerials()
        App.Login("meier", "meier1")
        Ui(Sub() Click(MAIN.frmMenu.btnVEML))
        ' An unknown order and one in the wrong status are refused at the order field, before any
        ' position is shown.
        Assert.Equal("Lagerauftrag nicht gefunden.", Said(Sub() Scan(MAIN.frmBS24.txtAuf, "VA999999")))
        Assert.Equal("Lagerauftrag hat falschen Status.", Said(Sub() Scan(MAIN.frmBS24.txtAuf, "VA000202")))
        Ui(Sub()
               Scan(MAIN.frmBS24.txtAuf, "VA000203")
               Scan(MAIN.frmBS25.txtArtNr, "100100")
           End Sub)
        ' Empty input and a repeated serial are refused. PAL0002 does not fit article 100100, so
        ' the list keeps only HS2000099.
        Assert.Equal("Bitte Seriennummer scannen.", Said(Sub() Scan(MAIN.frmBS26.txtSn, "")))
        Ui(Sub() Scan(MAIN.frmBS26.txtSn, "HS2000099"))
        Assert.Equal("Seriennummer bereits erfasst.", Said(Sub() Scan(MAIN.frmBS26.txtSn, "HS2000099")))
        Assert.Equal("Etikett passt nicht zum Artikel.", Said(Sub() Scan(MAIN.frmBS26.txtSn, "PAL0002")))
        Assert.Equal(1, MAIN.frmBS26.lstSn.Items.Count)
        Ui(Sub()
               Click(MAIN.frmBS26.btnBackML)
               Click(MAIN.frmBS25.btnExitML)
           End Sub)
        ' Going back and exiting releases order VE000603, and its Benutzer is cleared on the
        ' server.
        Assert.Equal("", ServerRows("Versandauftrag", "RefIdKopf", "VE000603")(0)("Benutzer"))
    End Sub

    ''' <summary>Enters quantity and bin in frmBS30 and books them.</summary>
    Private Shared Sub Count(ByVal menge As String, ByVal lp As String)
        ' The tests call this inside Ui or Answering. It only fills in the fields and clicks, and
        ' leaves any message that follows to the caller.
        MAIN.frmBS30.txtMenge.Text = menge
        MAIN.frmBS30.txtLP.Text = lp
        Click(MAIN.frmBS30.btnSaveML)
    End Sub

    <Fact>
    Public Sub CountsListedAndNewArticlesRecountsADifferenceAndEndsTheList()
        App.Login("meier", "meier1")
        Ui(Sub()
               Click(MAIN.frmMenu.btnIVML)
               MAIN.frmBS28.txtInvList.Text = "INV24-01"
               Scan(MAIN.frmBS28.txtLO, "01")
           End Sub)
        Assert.Equal(3, MAIN.frmBS29.smlPos.Items.Count)
        ' soll reads the target quantity for an article from the local IVPos table. The test
        ' counts 300300 exactly and 200200 one over target without fixing any numbers.
        Dim soll = Function(art As String) CInt(MAIN.Data.IVPos.Select("ArtikelNr='" & art & "'")(0)("SollMenge"))
        Dim rolls As Integer = soll("300300"), akkus As Integer = soll("200200")
        Ui(Sub()
               Scan(MAIN.frmBS29.txtArtNr, "300300")
               Count(CStr(rolls), "A0101020")
               Scan(MAIN.frmBS29.txtArtNr, "200200")
           End Sub)
        ' The exact count for 300300 finishes position IV000701-2 with the counted quantity.
        Assert.Equal(CStr(rolls), ServerRows("InventurPos", "RefIdPos", "IV000701-2", "Finished", "1")(0)("IstMenge"))
        ' A difference is first sent back to be recounted, then booked on "Ja".
        Assert.Contains("erneut zählen", Answering(Sub() Count(CStr(akkus + 1), "A0101010"), "OK")(0))
        ' The quantity field is emptied for the recount, and position IV000701-1 stays unfinished.
        Assert.Equal("", MAIN.frmBS30.txtMenge.Text)
        Assert.Equal("0", ServerRows("InventurPos", "RefIdPos", "IV000701-1")(0)("Finished"))
        ' Counting the same difference again asks a question, and Ja books it. At the end, bin
        ' A0101010 holds the target plus 1.
        Answering(Sub() Count(CStr(akkus + 1), "A0101010"), "Ja")
        Assert.Equal(1, MAIN.frmBS29.smlPos.Items.Count)
        ' An article not on the list becomes a new position.
        Assert.Contains("400410", Answering(Sub() Scan(MAIN.frmBS29.txtArtNr, "400410"), "Ja")(0))
        Ui(Sub() Count("1", "B0202010"))
        Assert.Equal("1", ServerRows("InventurPos", "RefIdKopf", "IV000701", "ArtikelNr", "400410")(0)("IstMenge"))
        ' After the new article is booked, the one listed position is still open. The exit
        ' answered Ja then closes the list as abgeschlossen.
        Assert.Equal(1, MAIN.frmBS29.smlPos.Items.Count)
        Answering(Sub() Click(MAIN.frmBS29.btnExitML), "Ja")
        Assert.Same(MAIN.frmBS28, MAIN.ActiveWindow)
        Assert.Equal("abgeschlossen", ServerRows("Inventurliste", "RefIdKopf", "IV000701")(0)("Status"))
        Assert.Equal(CStr(akkus + 1), ServerRows("Bestand", "ArtikelNr", "200200", "LP", "A0101010")(0)("Menge"))
    End Sub

    <Fact>
    Public Sub InventurRefusesUnknownListsArticlesAndBinsAndDropsARefusedNewPosition()
        App.Login("meier", "meier1")
        Ui(Sub() Click(MAIN.frmMenu.btnIVML))
        ' open sets the list number and scans the storage location, the step that loads a list
        ' onto frmBS29.
        Dim open = Sub(list As String, lo As String)
                       MAIN.frmBS28.txtInvList.Text = list
                       Scan(MAIN.frmBS28.txtLO, lo)
                   End Sub
        Assert.Equal("Inventurliste nicht gefunden.", Said(Sub() open("INV99-99", "01")))
        Assert.Equal("Lagerort nicht in der Inventurliste.", Said(Sub() open("INV24-03", "02")))
        Assert.Equal("Inventurliste enthält keine Positionen.", Said(Sub() open("INV24-02", "01")))
        Ui(Sub() open("INV24-03", "01"))
        Assert.Equal("Artikel nicht gefunden.", Said(Sub() Scan(MAIN.frmBS29.txtArtNr, "999999")))
        Ui(Sub() Scan(MAIN.frmBS29.txtArtNr, "200200"))
        ' A01 is refused as an invalid bin, unlike the eight-character bins used elsewhere.
        Assert.Equal("Lagerplatz ungültig.", Said(Sub() Count("5", "A01")))
        ' A new position the server refuses stays until Zurück drops it.
        Ui(Sub() Click(MAIN.frmBS30.btnBackML))
        Answering(Sub() Scan(MAIN.frmBS29.txtArtNr, "400400"), "Ja")
        ' The server refuses bin Z9999999. Zurück then drops the new 400400 position, leaving
        ' IVPos with the single 200200 row.
        Assert.Contains("unbekannt", Said(Sub() Count("1", "Z9999999")))
        Ui(Sub() Click(MAIN.frmBS30.btnBackML))
        Assert.Same(MAIN.frmBS29, MAIN.ActiveWindow)
        Assert.Equal(1, MAIN.Data.IVPos.Count)
    End Sub
End Class
