Imports JalneRo

''' <summary>
''' The stock jobs: Wareneingang (book a delivery position, print labels, stock info, end or cancel
''' the delivery), Umlagerung (move stock, close the transfer list) and Entsorgung (book out by serial).
''' </summary>
<Collection("App")>
Public Class WareneingangTests

    ''' <summary>Logs in as meier and opens the delivery order on frmBS2.</summary>
    Private Sub OpenDelivery(ByVal bestellNr As String)
        ' The delivery note number is built from the order number: Substring(3) drops the first
        ' three characters, so 01/00004711 gives LS-00004711.
        App.Login("meier", "meier1")
        Ui(Sub()
               Click(MAIN.frmMenu.btnELML)
               Scan(MAIN.frmBS1.txtBestNr1, bestellNr)
               MAIN.frmBS1.txtLiefNr.Text = "LS-" & bestellNr.Substring(3)
               Click(MAIN.frmBS1.btnNextML)
           End Sub)
        Assert.Same(MAIN.frmBS2, MAIN.ActiveWindow)
    End Sub

    <Fact>
    Public Sub PositionIsBookedToABinAfterItsLabelsArePrintedAndTheDeliveryEnds()
        OpenDelivery("01/00004711")
        ' The supplier's article number finds the position; its labels are due before booking.
        Ui(Sub()
               ' The supplier number ER-10050 finds position 30, article 300300. Saving 10 to
               ' A0101030 first opens frmBS3a for its labels.
               Scan(MAIN.frmBS2.txtArtNr, "ER-10050")
               MAIN.frmBS3.txtMenge.Text = "10"
               MAIN.frmBS3.txtLP.Text = "A0101030"
               Click(MAIN.frmBS3.btnSaveML)
           End Sub)
        Assert.Same(MAIN.frmBS3a, MAIN.ActiveWindow)
        Ui(Sub()
               MAIN.frmBS3a.cboPrinter.SelectedIndex = 1
               Click(MAIN.frmBS3a.btnPrintML)
           End Sub)
        ' After printing, frmBS2 returns. The print job carries 0 serials and 2 labels, the
        ' position is finished, and bin A0101030 holds 10.
        Assert.Same(MAIN.frmBS2, MAIN.ActiveWindow)
        Dim print As DataRow = ServerRows("Druckauftrag", "RefIdPos", "WE000101-30")(0)
        Assert.Equal({"0", "2", "KWX3"}, {print("AnzSN"), print("AnzEtt"), print("Drucker")})
        Assert.Equal("1", ServerRows("ELBestellPos", "RefIdPos", "WE000101-30")(0)("Finished"))
        Assert.Equal("10", ServerRows("Bestand", "ArtikelNr", "300300", "LP", "A0101030")(0)("Menge"))
        ' Done lines show only with "Erl.".
        Dim listed As Func(Of Boolean) = Function() Ui(Function() Enumerable.Range(0, MAIN.frmBS2.smlPos.Items.Count).Any(Function(i) MAIN.frmBS2.smlPos.Items(i).Text.StartsWith("300300")))
        Assert.False(listed())
        Ui(Sub() Click(MAIN.frmBS2.cbxErlML))
        Assert.True(listed())
        ' Open lines are left: the end is asked first.
        Assert.Contains("offene Positionen", Said(Sub() Click(MAIN.frmBS2.btnExitML), "Ja"))
        Assert.Same(MAIN.frmBS1, MAIN.ActiveWindow)
        Dim kopf As DataRow = ServerRows("ELBestellung", "RefIdKopf", "WE000101")(0)
        ' Ending with lines still open releases the delivery: Benutzer is cleared and Status stays
        ' offen.
        Assert.Equal({"", "offen"}, {kopf("Benutzer"), kopf("Status")})
    End Sub

    <Fact>
    Public Sub StockInfoListsTheBinsAndADeliveryWithoutBookingsIsCancelled()
        OpenDelivery("01/00004713")
        Ui(Sub()
               Scan(MAIN.frmBS2.txtArtNr, "600600")
               Click(MAIN.frmBS3.btnInfoML)
           End Sub)
        Assert.Same(MAIN.frmBS4, MAIN.ActiveWindow)
        ' Only server bins with a nonzero quantity for 600600 are counted. frmBS4 must list
        ' exactly that many, with bin D0404010 of location 03 first.
        Dim bins As Integer = ServerRows("Bestand", "ArtikelNr", "600600").Where(Function(b) b("Menge").ToString() <> "0").Count
        Assert.Equal(bins, Ui(Function() MAIN.frmBS4.smlPos.Items.Count))
        Assert.StartsWith("03       D0404010", Ui(Function() MAIN.frmBS4.smlPos.Items(0).Text))
        Ui(Sub()
               Click(MAIN.frmBS4.btnOKML)
               Click(MAIN.frmBS3.btnBackML)
               Click(MAIN.frmBS2.btnExitML)
           End Sub)
        Assert.Same(MAIN.frmBS1, MAIN.ActiveWindow)
        Dim kopf As DataRow = ServerRows("ELBestellung", "RefIdKopf", "WE000103")(0)
        ' With nothing booked, the exit cancels the delivery. It clears the user and the delivery
        ' note, and the status stays offen.
        Assert.Equal({"", "", "offen"}, {kopf("Benutzer"), kopf("Lieferschein"), kopf("Status")})
    End Sub

    <Fact>
    Public Sub EachShownScreenHoldsTheFocusOnTheFieldItsProceedNames()
        OpenDelivery("01/00004713")
        ' frmBS2's entry field must hold the focus right after the delivery opens.
        Assert.True(HoldsFocus(MAIN.frmBS2.txtArtNr))
        ' Cancelled, the entry screen comes back with the order field focused, not the field left last.
        Ui(Sub() Click(MAIN.frmBS2.btnExitML))
        Assert.Same(MAIN.frmBS1, MAIN.ActiveWindow)
        Assert.True(HoldsFocus(MAIN.frmBS1.txtBestNr1))
        ' Once the entry screen is back, frmBS2 holds no focused control.
        Assert.False(Ui(Function() MAIN.frmBS2.ContainsFocus))
    End Sub

    <Fact>
    Public Sub AQuestionOpensWithTheFocusOnTheButtonItsCallerNames()
        OpenDelivery("01/00004713")
        Ui(Sub()
               Scan(MAIN.frmBS2.txtArtNr, "600600")
               MAIN.frmBS3.txtMenge.Text = "3"
               MAIN.frmBS3.txtLP.Text = "D0404010"
           End Sub)
        ' Off the target quantity frmBS3 asks with "Nein" as the default, so Enter does not book.
        Assert.Equal("Nein", FocusedAnswer(Sub() Click(MAIN.frmBS3.btnSaveML), "Nein"))
        Assert.Same(MAIN.frmBS3, MAIN.ActiveWindow)
        ' The Nein default leaves IstMenge at 0. Zurück and the exit then release the delivery for
        ' other tests.
        Assert.Equal("0", ServerRows("ELBestellPos", "RefIdPos", "WE000103-10")(0)("IstMenge"))
        Ui(Sub()
               Click(MAIN.frmBS3.btnBackML)
               Click(MAIN.frmBS2.btnExitML)
           End Sub)
    End Sub

    <Fact>
    Public Sub DeliveryEntriesAreChecked()
        App.Login("meier", "meier1")
        Ui(Sub() Click(MAIN.frmMenu.btnELML))
        Ui(Sub()
               ' An unknown order is refused only when Weiter is clicked, and the entry screen
               ' stays active.
               Scan(MAIN.frmBS1.txtBestNr1, "01/99999999")
               MAIN.frmBS1.txtLiefNr.Text = "LS-1"
           End Sub)
        Assert.Equal("Bestellung nicht gefunden.", Said(Sub() Click(MAIN.frmBS1.btnNextML), "OK"))
        Assert.Same(MAIN.frmBS1, MAIN.ActiveWindow)
        OpenDelivery("01/00004713")
        Ui(Sub() Scan(MAIN.frmBS2.txtArtNr, "600600"))
        ' The word zehn is refused as a quantity.
        Assert.Equal("Bitte eine gültige Zahl eingeben.", Said(Sub() Scan(MAIN.frmBS3.txtMenge, "zehn"), "OK"))
        Ui(Sub()
               MAIN.frmBS3.txtMenge.Text = "3"
               ' D04040 has six characters and is refused as invalid, with no quantity question
               ' before it.
               MAIN.frmBS3.txtLP.Text = "D04040"
           End Sub)
        Assert.Equal("Lagerplatz ungültig.", Said(Sub() Click(MAIN.frmBS3.btnSaveML), "OK"))
        ' Off the target quantity it asks first; the server refuses the unknown bin.
        Ui(Sub() MAIN.frmBS3.txtLP.Text = "D0404099")
        ' Two dialogs follow. The first is the target question, which names the entered quantity
        ' (3) and is answered Ja. The second is the server's refusal of D0404099, answered OK.
        ' Replace turns the message's line break into a space so the bin and unknown read as one
        ' phrase.
        Dim texts As List(Of String) = Answering(Sub() Click(MAIN.frmBS3.btnSaveML), "Ja", "OK")
        Assert.Contains("(3)", texts(0))
        Assert.Contains("D0404099 unbekannt", texts(1).Replace(vbCrLf, " "))
        Assert.Same(MAIN.frmBS3, MAIN.ActiveWindow)
        ' The refused save books nothing: IstMenge stays 0 and frmBS3 stays open.
        Assert.Equal("0", ServerRows("ELBestellPos", "RefIdPos", "WE000103-10")(0)("IstMenge"))
    End Sub

    <Fact>
    Public Sub MoveChangesBothBinsAndClosingEndsTheTransferList()
        App.Login("meier", "meier1")
        Ui(Sub()
               Click(MAIN.frmMenu.btnREML)
               Click(MAIN.frmMenuRE.btnULML)
               ' Moving 5 within location 03 from D0404010 to D0404020 leaves 25 in the source and
               ' 5 in the target.
               Scan(MAIN.frmBS13.txtArtNr, "600600")
               MAIN.frmBS13.txtQLO.Text = "03"
               MAIN.frmBS13.txtQLP.Text = "D0404010"
               MAIN.frmBS13.txtMenge.Text = "5"
               Click(MAIN.frmBS13.btnNextML)
               MAIN.frmBS14.txtZLO.Text = "03"
               MAIN.frmBS14.txtZLP.Text = "D0404020"
               Click(MAIN.frmBS14.btnSaveML)
           End Sub)
        Assert.Same(MAIN.frmBS13, MAIN.ActiveWindow)
        Assert.Equal("25", ServerRows("Bestand", "ArtikelNr", "600600", "LP", "D0404010")(0)("Menge"))
        Assert.Equal("5", ServerRows("Bestand", "ArtikelNr", "600600", "LP", "D0404020")(0)("Menge"))
        ' RefIdKopf is the transfer list the move was booked on. The list stays offen until the
        ' exit closes it.
        Dim liste As String = MAIN.frmBS13.RefIdKopf
        Assert.Equal("offen", ServerRows("ULListe", "RefIdKopf", liste)(0)("Status"))
        Ui(Sub() Click(MAIN.frmBS13.btnExitML))
        Assert.Same(MAIN.frmMenuRE, MAIN.ActiveWindow)
        Assert.Equal("abgeschlossen", ServerRows("ULListe", "RefIdKopf", liste)(0)("Status"))
    End Sub

    <Fact>
    Public Sub MoveEntriesAreChecked()
        App.Login("meier", "meier1")
        Ui(Sub()
               Click(MAIN.frmMenu.btnREML)
               Click(MAIN.frmMenuRE.btnULML)
           End Sub)
        ' An unknown article, then a source bin of the wrong length and one that is unknown.
        Assert.Equal("Artikel nicht gefunden.", Said(Sub() Scan(MAIN.frmBS13.txtArtNr, "999999"), "OK"))
        Ui(Sub()
               Scan(MAIN.frmBS13.txtArtNr, "600600")
               MAIN.frmBS13.txtQLO.Text = "03"
               ' D040401 has seven characters and is refused as invalid. D0404099 passes that
               ' check but has no stock for the article.
               MAIN.frmBS13.txtQLP.Text = "D040401"
               MAIN.frmBS13.txtMenge.Text = "1"
           End Sub)
        Assert.Equal("Lagerplatz ungültig.", Said(Sub() Click(MAIN.frmBS13.btnNextML), "OK"))
        Ui(Sub() MAIN.frmBS13.txtQLP.Text = "D0404099")
        Assert.Equal("Menge am Lagerplatz nicht vorhanden.", Said(Sub() Click(MAIN.frmBS13.btnNextML), "OK"))
        Assert.Same(MAIN.frmBS13, MAIN.ActiveWindow)
    End Sub

    <Fact>
    Public Sub ItemIsBookedOutBySerialOnce()
        App.Login("meier", "meier1")
        Ui(Sub()
               Click(MAIN.frmMenu.btnREML)
               Click(MAIN.frmMenuRE.btnENTML)
               ' The label's last field is the serial, and it fills txtSN.
               Scan(MAIN.frmBS31.txtSNEtt, "Handscanner HS-200|100100||HS2000005")
           End Sub)
        Assert.Equal("HS2000005", Ui(Function() MAIN.frmBS31.txtSN.Text))
        Ui(Sub() Click(MAIN.frmBS31.btnSaveML))
        Assert.Equal("", Ui(Function() MAIN.frmBS31.txtSNEtt.Text))
        Assert.Equal("Entsorgt", ServerRows("Seriennummer", "SN", "HS2000005")(0)("Status"))
        ' Booking out sets the serial to Entsorgt and lowers bin D0404010 to 0 for article 100100.
        Assert.Equal("0", ServerRows("Bestand", "ArtikelNr", "100100", "LP", "D0404010")(0)("Menge"))
        ' The same serial again is refused and stays on the screen.
        Ui(Sub() Scan(MAIN.frmBS31.txtSNEtt, "Handscanner HS-200|100100||HS2000005"))
        ' The serial is no longer in stock, so the second booking is refused and the serial stays
        ' in its field.
        Assert.Contains("nicht am Lager", Said(Sub() Click(MAIN.frmBS31.btnSaveML), "OK"))
        Assert.Equal("HS2000005", Ui(Function() MAIN.frmBS31.txtSN.Text))
    End Sub
End Class
