Imports JalneRo

''' <summary>The Reparatur jobs: load a repair order, book a position with serials and labels, end the order.</summary>
<Collection("App")>
Public Class ReparaturTests

    ''' <summary>
    ''' Every test in this class calls this helper first, so each one starts on the repair-order
    ''' entry screen reached through the RE menu and then its repair button.
    ''' </summary>
    Private Sub OpenRepairEntry()
        App.Login("meier", "meier1")
        Ui(Sub() Click(MAIN.frmMenu.btnREML))
        Ui(Sub() Click(MAIN.frmMenuRE.btnRepML))
    End Sub

    <Fact>
    Public Sub OrderIsLoadedBookedWithSerialsAndLabelsAndEnded()
        OpenRepairEntry()
        ' Ending an order with nothing booked cancels it and releases it for others.
        Ui(Sub() Scan(MAIN.frmBS9.txtRepNr, "700401"))
        ' Scanning the order reserves it: exactly one Reparatur row for 700401 must carry the
        ' logged-in user in Benutzer, and after the exit it must carry an empty Benutzer instead.
        Assert.Single(ServerRows("Reparatur", "RepNr", "700401", "Benutzer", "meier"))
        Ui(Sub() Click(MAIN.frmBS10.btnExitML))
        Assert.Single(ServerRows("Reparatur", "RepNr", "700401", "Benutzer", ""))

        ' The same number scans in again and opens frmBS10. This shows that the cancel above left
        ' the order free to be loaded.
        Ui(Sub() Scan(MAIN.frmBS9.txtRepNr, "700401"))
        Assert.Same(MAIN.frmBS10, MAIN.ActiveWindow)
        Assert.Equal("Elektro Huber GmbH", MAIN.frmBS10.lblKundName.Text)

        ' The article label of position 10 brings its serial, whose latest movement is shown.
        Ui(Sub() Scan(MAIN.frmBS10.txtArtNr, "Handscanner|100100|S1|HS2000007"))
        Assert.Same(MAIN.frmBS11, MAIN.ActiveWindow)
        Assert.Equal("VA000142", MAIN.frmBS11.lblAuftragsNr.Text)
        Assert.Equal("2024-01-22", MAIN.frmBS11.lblBewDatum.Text)

        ' btnSNML leads to frmBS11a. There, two serials per label and the second printer in the
        ' list become one print job, found by position RP000301-10 with AnzSN 2 and AnzEtt 1.
        Ui(Sub() Click(MAIN.frmBS11.btnSNML))
        Ui(Sub()
               MAIN.frmBS11a.txtAnzSN.Text = "2"
               MAIN.frmBS11a.cboPrinter.SelectedIndex = 1
               Click(MAIN.frmBS11a.btnPrintML)
           End Sub)
        Assert.Same(MAIN.frmBS11, MAIN.ActiveWindow)
        Assert.Single(ServerRows("Druckauftrag", "RefIdPos", "RP000301-10", "AnzSN", "2", "AnzEtt", "1", "Drucker", "KWX3"))

        Ui(Sub() Scan(MAIN.frmBS11.txtSn, "HS2000308"))
        ' The label already brought HS2000007, and HS2000308 is the second serial, so the count
        ' reads 2/2 before the bin is given on frmBS12.
        Assert.Equal("2/2", MAIN.frmBS11.lblMenge.Text)
        Ui(Sub() Click(MAIN.frmBS11.btnNextML))
        Ui(Sub()
               MAIN.frmBS12.txtLP.Text = "A0101020"
               Click(MAIN.frmBS12.btnSaveML)
           End Sub)
        Assert.Same(MAIN.frmBS10, MAIN.ActiveWindow)
        ' One save writes three things: the position is finished with IstMenge 2, the scanned
        ' serial is stored in bin A0101020, and a ReparaturInfo row ties the label's serial to the
        ' order number.
        Assert.Single(ServerRows("ReparaturPos", "RefIdPos", "RP000301-10", "IstMenge", "2", "Finished", "1"))
        Assert.Single(ServerRows("Seriennummer", "SN", "HS2000308", "ArtikelNr", "100100", "LP", "A0101020"))
        Assert.Single(ServerRows("ReparaturInfo", "SN", "HS2000007", "AuftragsNr", "700401"))

        ' Position 20 is still open: ending the order anyway releases it and leaves it open.
        Dim texts As List(Of String) = Answering(Sub() Click(MAIN.frmBS10.btnExitML), "Ja")
        Assert.Contains("offene Positionen", texts(0))
        Assert.Same(MAIN.frmBS9, MAIN.ActiveWindow)
        ' Status stays offen because position 20 was never booked. The Ja answer only clears the
        ' user from the order.
        Assert.Single(ServerRows("Reparatur", "RepNr", "700401", "Benutzer", "", "Status", "offen"))
    End Sub

    <Fact>
    Public Sub UnknownOrClosedOrderIsRefused()
        OpenRepairEntry()
        ' The two refusals are collected into one list, so texts(0) is the message for the unknown
        ' 799999 and texts(1) is the message for 700402. Afterwards the entry screen is still
        ' active.
        Dim texts As List(Of String) = Answering(Sub() Scan(MAIN.frmBS9.txtRepNr, "799999"), "OK")
        texts.AddRange(Answering(Sub() Scan(MAIN.frmBS9.txtRepNr, "700402"), "OK"))
        Assert.Contains("gefunden", texts(0))
        Assert.Contains("falschen Status", texts(1))
        Assert.Same(MAIN.frmBS9, MAIN.ActiveWindow)
    End Sub
End Class
