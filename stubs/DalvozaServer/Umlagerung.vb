' Stand-in server: the Umlagerung scripts of the remoting.asmx service (frmBS13, frmBS14), run
' against the transfer lists ULListe and ULPos and the master tables Artikel, Lagerplatz and
' Bestand of ServerData.xml.

Public Module Umlagerung

    ''' <summary>Request: Mandant|UserID|ArtikelNr. Reply: ULInfo CSV ArtBez1;ArtBez2;BME, one row; NOK1 for an unknown article.</summary>
    <Script("BS13_UL_GET_TEXT")>
    Function GetText(ByVal r As Request) As String
        Dim art As DataRow = Find("Artikel", "ArtikelNr", r.Arg(2))
        If art Is Nothing Then Return "NOK1"
        Return Csv(New String() {"ArtBez1", "ArtBez2", "BME"}, New String()() {New String() {Text(art, "Bez1"), Text(art, "Bez2"), Text(art, "BME")}})
    End Function

    ''' <summary>
    ''' Request: Mandant|UserID|ArtikelNr|QLO|QLP|Menge. Reply: OK; NOK1 when the bin is unknown or
    ''' holds less than Menge of the article.
    ''' </summary>
    <Script("BS13_UL_GET_CHECK")>
    Function GetCheck(ByVal r As Request) As String
        If Find("Lagerplatz", "LO", r.Arg(3), "LP", r.Arg(4)) Is Nothing Then Return "NOK1"
        Dim menge As Decimal = Dec(r.Arg(5))
        If menge <= 0 OrElse Wareneingang.StockOf(r.Arg(2), r.Arg(3), r.Arg(4)) < menge Then Return "NOK1"
        Return "OK"
    End Function

    ''' <summary>
    ''' Request: Mandant|UserID|RefIdKopf|ArtikelNr|QLO|QLP|ZLO|ZLP|Menge|PickStart|TransGuid, Menge as
    ''' typed (',' or '.'). Moves Menge from the source to the target bin on the transfer list
    ''' RefIdKopf, opening a new list when it is empty. Reply: the list's RefIdKopf.
    ''' </summary>
    <Script("BS14_UL_SET_POS")>
    Function SetPos(ByVal r As Request) As String
        Return Once(r.Arg(10), Function()
                                   Dim artNr As String = r.Arg(3), qlo As String = r.Arg(4), qlp As String = r.Arg(5)
                                   Dim zlo As String = r.Arg(6), zlp As String = r.Arg(7)
                                   Dim menge As Decimal = Dec(r.Arg(8))
                                   Wareneingang.CheckBin(zlo, zlp)
                                   If menge <= 0 OrElse Wareneingang.StockOf(artNr, qlo, qlp) < menge Then
                                       Throw New Refusal("Menge auf " & qlo & "/" & qlp & " nicht vorhanden")
                                   End If
                                   Dim liste As DataRow
                                   If r.Arg(2) = "" Then
                                       Dim id As String = "UL" & (Table("ULListe").Rows.Count + 1).ToString("000000")
                                       liste = AddRow("ULListe", "RefIdKopf", id, "Benutzer", r.Arg(1), "Start", r.Arg(9), "Status", "offen")
                                   Else
                                       liste = Find("ULListe", "RefIdKopf", r.Arg(2), "Status", "offen")
                                       If liste Is Nothing Then Throw New Refusal("Umlagerliste " & r.Arg(2) & " ist nicht offen")
                                   End If
                                   Wareneingang.BookStock(artNr, qlo, qlp, -menge)
                                   Wareneingang.BookStock(artNr, zlo, zlp, menge)
                                   AddRow("ULPos", "RefIdKopf", Text(liste, "RefIdKopf"), "ArtikelNr", artNr, "QLO", qlo, "QLP", qlp,
                                          "ZLO", zlo, "ZLP", zlp, "Menge", Num(menge), "PickStart", r.Arg(9))
                                   Return Text(liste, "RefIdKopf")
                               End Function)
    End Function

    ''' <summary>Request: Mandant|UserID|RefIdKopf. Closes the transfer list. Reply: OK.</summary>
    <Script("BS13_UL_SET_END")>
    Function SetEnd(ByVal r As Request) As String
        SetText(Auftragskopf("ULListe", r.Arg(2), "Umlagerliste"), "Status", "abgeschlossen")
        Return "OK"
    End Function

End Module
