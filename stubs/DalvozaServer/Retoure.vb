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
        Return Csv(KopfSpalten, {kopf}) & "|" & PosCsv(PosSpalten, Rows("RetourePos", "RefIdKopf", Text(kopf, "RefIdKopf")))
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
                                  Wareneingang.BookPosition(OffenePos(r.Arg(2)), r.Arg(4), r.Arg(5), r.Arg(6), r.Arg(7))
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

    ''' <summary>The return, refused when it is unknown or closed.</summary>
    Private Function OffeneRetoure(ByVal refIdKopf As String) As DataRow
        Dim kopf As DataRow = Auftragskopf("Retoure", refIdKopf, "Retoure")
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
