' Stand-in server: the Retoure scripts of the remoting.asmx service (frmBS5, 6, 8), run against
' the returns Retoure and RetourePos and the master tables Artikel, Lagerplatz, Bestand and
' Seriennummer of ServerData.xml.

Public Module Retoure

    Private ReadOnly KopfSpalten As String() = {"RefIdKopf", "RetNr", "KundNr", "KundName"}
    Private ReadOnly PosSpalten As String() = {"RefIdPos", "PosNr", "ArtikelNr", "ArtikelBez1", "ArtikelBez2",
        "SNPflicht", "EttPflicht", "AnzEtt", "SollMenge", "IstMenge", "BME", "Lagerort", "Lagerplatz", "Finished"}

    ''' <summary>
    ''' Request: Mandant|UserID|RetNr. Reply: RETKopf CSV|RETPos CSV, every position with what is
    ''' booked so far; NOK1 for an unknown return, NOK2 for a closed one.
    ''' </summary>
    <Script("BS05_RET_GET_POS")>
    Private Function GetPos(ByVal r As Request) As String
        Dim kopf As DataRow = Find("Retoure", "RetNr", r.Arg(2))
        If kopf Is Nothing Then Return "NOK1"
        If Text(kopf, "Status") <> "offen" Then Return "NOK2"
        Return Csv(KopfSpalten, {kopf}) & "|" &
            Csv(PosSpalten, Rows("RetourePos", "RefIdKopf", Text(kopf, "RefIdKopf")).Select(AddressOf PosZeile))
    End Function

    ''' <summary>
    ''' Request: Mandant|UserID|RefIdPos|PickStart|Menge|Lagerort|Lagerplatz|SubPos CSV
    ''' (RefIdPos;PickStart;Menge;SN)|TransGuid. Adds Menge to the position (finished when it
    ''' reaches SollMenge exactly, as the client counts) and to the stock on the bin, and puts each
    ''' serial on that bin; refuses an unknown bin. Reply: OK.
    ''' </summary>
    <Script("BS08_RET_SET_POS")>
    Private Function SetPos(ByVal r As Request) As String
        Return Once(r.Arg(8), Function()
                                  Dim pos As DataRow = OffenePos(r.Arg(2))
                                  If Find("Lagerplatz", "LO", r.Arg(5), "LP", r.Arg(6)) Is Nothing Then
                                      Throw New Refusal("Lagerplatz " & r.Arg(5) & "/" & r.Arg(6) & " unbekannt")
                                  End If
                                  Dim artikelNr As String = Text(pos, "ArtikelNr")
                                  Dim menge As Decimal = Dec(r.Arg(4))
                                  Dim ist As Decimal = Dec(Text(pos, "IstMenge")) + menge
                                  SetText(pos, "IstMenge", Num(ist))
                                  If ist = Dec(Text(pos, "SollMenge")) Then SetText(pos, "Finished", "1")
                                  Wareneingang.BookStock(artikelNr, r.Arg(5), r.Arg(6), menge)
                                  For Each subPos As Dictionary(Of String, String) In ParseCsv(r.Arg(7))
                                      Dim sn As DataRow = Find("Seriennummer", "SN", subPos("SN"))
                                      If sn Is Nothing Then sn = AddRow("Seriennummer", "SN", subPos("SN"), "Palette", "")
                                      SetText(sn, "ArtikelNr", artikelNr)
                                      SetText(sn, "LO", r.Arg(5))
                                      SetText(sn, "LP", r.Arg(6))
                                      SetText(sn, "Status", "Lager")
                                  Next
                                  Return "OK"
                              End Function)
    End Function

    ''' <summary>Request: Mandant|UserID|RefIdKopf. Ends the return: it is closed. Reply: OK.</summary>
    <Script("BS06_RET_SET_END")>
    Private Function SetEnd(ByVal r As Request) As String
        SetText(OffeneRetoure(r.Arg(2)), "Status", "abgeschlossen")
        Return "OK"
    End Function

    ''' <summary>Request: Mandant|UserID|RefIdKopf. Drops the return without bookings: it stays open. Reply: OK.</summary>
    <Script("BS06_RET_SET_CANCEL")>
    Private Function SetCancel(ByVal r As Request) As String
        OffeneRetoure(r.Arg(2))
        Return "OK"
    End Function

    Private Function PosZeile(ByVal p As DataRow) As String()
        Dim art As DataRow = Find("Artikel", "ArtikelNr", Text(p, "ArtikelNr"))
        Return {Text(p, "RefIdPos"), Text(p, "PosNr"), Text(p, "ArtikelNr"),
                Text(art, "Bez1"), Text(art, "Bez2"), Text(art, "SNPflicht"), Text(art, "EttPflicht"),
                Text(p, "AnzEtt"), Text(p, "SollMenge"), Num(Dec(Text(p, "IstMenge"))), Text(art, "BME"),
                Text(p, "Lagerort"), Text(p, "Lagerplatz"), Text(p, "Finished")}
    End Function

    ''' <summary>The return, refused when it is unknown or closed.</summary>
    Private Function OffeneRetoure(ByVal refIdKopf As String) As DataRow
        Dim kopf As DataRow = Find("Retoure", "RefIdKopf", refIdKopf)
        If kopf Is Nothing Then Throw New Refusal("Retoure " & refIdKopf & " unbekannt")
        If Text(kopf, "Status") <> "offen" Then Throw New Refusal("Retoure " & Text(kopf, "RetNr") & " ist abgeschlossen")
        Return kopf
    End Function

    ''' <summary>The position, refused when it is unknown or its return is closed.</summary>
    Private Function OffenePos(ByVal refIdPos As String) As DataRow
        Dim pos As DataRow = Find("RetourePos", "RefIdPos", refIdPos)
        If pos Is Nothing Then Throw New Refusal("Retourenposition " & refIdPos & " unbekannt")
        OffeneRetoure(Text(pos, "RefIdKopf"))
        Return pos
    End Function

End Module
