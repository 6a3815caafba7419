Imports JalneRo

''' <summary>The Retoure jobs: load a return, book its positions, end it; refused return numbers.</summary>
<Collection("App")>
Public Class RetoureTests

    ''' <summary>
    ''' Checking that frmBS5 is active makes a failed navigation fail here, before any return number
    ''' is scanned.
    ''' </summary>
    Private Shared Sub OpenRetoure()
        App.Login("meier", "meier1")
        Ui(Sub() Click(MAIN.frmMenu.btnREML))
        Ui(Sub() Click(MAIN.frmMenuRE.btnRetML))
        Assert.Same(MAIN.frmBS5, MAIN.ActiveWindow)
    End Sub

    <Fact>
    Public Sub ReturnIsLoadedBookedWithSerialsAndQuantityAndEnded()
        OpenRetoure()
        Ui(Sub() Scan(MAIN.frmBS5.txtRetNr1, "500815"))
        Assert.Same(MAIN.frmBS6, MAIN.ActiveWindow)
        ' Return 500815 has two open positions. A position that is fully booked leaves this list,
        ' so the count drops to 1 after the handheld scanner is booked.
        Assert.Equal(2, MAIN.frmBS6.smlPos.Items.Count)

        ' Handscanner: serial duty; its label's serial is the first in frmBS7, a second is scanned
        ' twice (refused once), and frmBS8 offers the serials' count.
        Ui(Sub() Scan(MAIN.frmBS6.txtArtNr, "Handscanner HS-200|100100|0|HSR0001"))
        Assert.Same(MAIN.frmBS7, MAIN.ActiveWindow)
        Ui(Sub() Scan(MAIN.frmBS7.txtSn, "HSR0002"))
        ' The repeated scan of HSR0002 is refused with a message containing erfasst and adds
        ' nothing. The count stays 2/2: HSR0001 from the label plus HSR0002.
        Assert.Contains("erfasst", Answering(Sub() Scan(MAIN.frmBS7.txtSn, "HSR0002"), "OK")(0))
        Assert.Equal("2/2", MAIN.frmBS7.lblMenge.Text)
        Ui(Sub() Click(MAIN.frmBS7.btnNextML))
        Assert.Same(MAIN.frmBS8, MAIN.ActiveWindow)
        ' frmBS8 fills its quantity with the number of serials taken on frmBS7, which is 2 here.
        Assert.Equal("2", MAIN.frmBS8.txtMenge.Text)
        Ui(Sub()
               MAIN.frmBS8.txtLP.Text = "B0202010"
               Click(MAIN.frmBS8.btnSaveML)
           End Sub)
        Assert.Same(MAIN.frmBS6, MAIN.ActiveWindow)
        Assert.Equal(1, MAIN.frmBS6.smlPos.Items.Count)

        ' Akku: no serial duty, straight to frmBS8; 3 of 4 is confirmed, and so is ending with it open.
        Ui(Sub() Scan(MAIN.frmBS6.txtArtNr, "200200"))
        Assert.Same(MAIN.frmBS8, MAIN.ActiveWindow)
        ' Saving 3 against the position's target raises a question, answered Ja. The position is
        ' booked with IstMenge 3 but stays unfinished, as the Finished 0 check below shows.
        Answering(Sub()
                      MAIN.frmBS8.txtMenge.Text = "3"
                      MAIN.frmBS8.txtLP.Text = "A0101010"
                      Click(MAIN.frmBS8.btnSaveML)
                  End Sub, "Ja")
        Assert.Same(MAIN.frmBS6, MAIN.ActiveWindow)
        ' Ending with the Akku line still open asks once more. Ja ends the return anyway, and its
        ' status becomes abgeschlossen.
        Answering(Sub() Click(MAIN.frmBS6.btnExitML), "Ja")
        Assert.Same(MAIN.frmBS5, MAIN.ActiveWindow)

        Assert.Equal("abgeschlossen", ServerRows("Retoure", "RetNr", "500815")(0)("Status"))
        Dim pos1 As DataRow = ServerRows("RetourePos", "RefIdPos", "RE000201-10")(0)
        Dim pos2 As DataRow = ServerRows("RetourePos", "RefIdPos", "RE000201-20")(0)
        ' The arrays are compared element by element: position 10 holds 2 and is finished,
        ' position 20 holds 3 and is not.
        Assert.Equal({"2", "1", "3", "0"}, {pos1("IstMenge"), pos1("Finished"), pos2("IstMenge"), pos2("Finished")})
        ' For each of the two serials the test counts rows on article 100100 in bin B0202010, and
        ' the total must come to 2.
        Assert.Equal(2, {"HSR0001", "HSR0002"}.Sum(Function(sn) ServerRows("Seriennummer", "SN", sn, "ArtikelNr", "100100", "LP", "B0202010").Count))
    End Sub

    <Fact>
    Public Sub UnknownOrClosedReturnIsRefused()
        OpenRetoure()
        Dim texts As List(Of String) = Answering(Sub() Scan(MAIN.frmBS5.txtRetNr1, "999999"), "OK")
        texts.AddRange(Answering(Sub() Scan(MAIN.frmBS5.txtRetNr1, "500816"), "OK"))
        Assert.Contains("gefunden", texts(0))
        ' The unknown number and the already closed return give different messages, and the entry
        ' screen stays active after both.
        Assert.Contains("abgeschlossen", texts(1))
        Assert.Same(MAIN.frmBS5, MAIN.ActiveWindow)
    End Sub
End Class
