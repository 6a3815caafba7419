' Stand-in server: the Reparatur scripts of the remoting.asmx service (frmBS9, 10, 11, 11a, 12),
' run against the repair orders Reparatur and ReparaturPos, the serial history ReparaturInfo, the
' print jobs Druckauftrag and the master tables Artikel, Lagerplatz, Bestand and Seriennummer of
' ServerData.xml.

Public Module Reparatur

    Private ReadOnly KopfSpalten As String() = {"RefIdKopf", "RepNr", "KundNr", "KundName"}
    Private ReadOnly PosSpalten As String() = {"RefIdPos", "PosNr", "ArtikelNr", "ArtikelBez1", "ArtikelBez2",
        "SNPflicht", "EttPflicht", "AnzEtt", "SollMenge", "IstMenge", "BME", "Lagerort", "Lagerplatz", "Finished"}

    ''' <summary>
    ''' Request: Mandant|UserID|RepNr. Reply: REPKopf CSV|REPPos CSV, every position with what is
    ''' booked so far; NOK1 for an unknown order, NOK2 for one that is not open or that another
    ''' user is working on. Reserves the order for the user.
    ''' </summary>
    <Script("BS09_REP_GET_POS")>
    Private Function GetPos(ByVal r As Request) As String
        Dim kopf As DataRow = Find("Reparatur", "RepNr", r.Arg(2))
        Dim nok As String = Reservieren(kopf, r.Arg(1))
        If nok <> "" Then Return nok
        Return Csv(KopfSpalten, {kopf}) & "|" & PosCsv(PosSpalten, Rows("ReparaturPos", "RefIdKopf", Text(kopf, "RefIdKopf")))
    End Function

    ''' <summary>
    ''' Request: Mandant|UserID|SN|ArtikelNr. Reply: REPInfo CSV AuftragsNr;BewDatum, the serial's
    ''' movements for that article, the latest first (header only when there are none).
    ''' </summary>
    <Script("BS11_REP_GET_INFO")>
    Private Function GetInfo(ByVal r As Request) As String
        Return Csv(New String() {"AuftragsNr", "BewDatum"},
                   Rows("ReparaturInfo", "SN", r.Arg(2), "ArtikelNr", r.Arg(3)).
                   OrderByDescending(Function(i) Text(i, "BewDatum")).
                   Select(Function(i) New String() {Text(i, "AuftragsNr"), Text(i, "BewDatum")}))
    End Function

    ''' <summary>
    ''' Request: Mandant|UserID|RefIdKopf|RefIdPos|AnzSN|AnzEtt|Drucker|TransGuid. Records the
    ''' print job in Druckauftrag; refuses an unknown position or printer. Reply: OK.
    ''' </summary>
    <Script("BS11a_REP_SET_PRINT")>
    Private Function SetPrint(ByVal r As Request) As String
        Return Druckauftrag(r, "ReparaturPos", "Reparaturposition", True)
    End Function

    ''' <summary>
    ''' Request: Mandant|UserID|RefIdPos|PickStart|Menge|Lagerort|Lagerplatz|SubPos CSV
    ''' (RefIdPos;PickStart;Menge;SN)|TransGuid. Adds Menge to the position (finished when it
    ''' reaches SollMenge exactly, as the client counts) and to the stock on the bin, puts each
    ''' serial on that bin and adds the repair to its history; refuses an unknown bin. Reply: OK.
    ''' </summary>
    <Script("BS12_REP_SET_POS")>
    Private Function SetPos(ByVal r As Request) As String
        Return Once(r.Arg(8), Function()
                                  Dim pos As DataRow = OffenePos("ReparaturPos", "Reparaturposition", r.Arg(2), "Reparatur", "Reparaturauftrag", "Reparaturauftrag")
                                  Dim repNr As String = Text(Find("Reparatur", "RefIdKopf", Text(pos, "RefIdKopf")), "RepNr")
                                  For Each sn As String In Wareneingang.BookPosition(pos, r.Arg(4), r.Arg(5), r.Arg(6), r.Arg(7))
                                      AddRow("ReparaturInfo", "SN", sn, "ArtikelNr", Text(pos, "ArtikelNr"),
                                             "AuftragsNr", repNr, "BewDatum", Now.ToString("yyyy-MM-dd"))
                                  Next
                                  Return "OK"
                              End Function)
    End Function

    ''' <summary>
    ''' Request: Mandant|UserID|RefIdKopf. Ends the repair order: releases it and closes it when
    ''' every position is finished. Reply: OK.
    ''' </summary>
    <Script("BS10_REP_SET_END")>
    Private Function SetEnd(ByVal r As Request) As String
        Return Beenden(Auftragskopf("Reparatur", r.Arg(2), "Reparaturauftrag"), "ReparaturPos", "abgeschlossen")
    End Function

    ''' <summary>Request: Mandant|UserID|RefIdKopf. Drops the repair order without bookings: releases it. Reply: OK.</summary>
    <Script("BS10_REP_SET_CANCEL")>
    Private Function SetCancel(ByVal r As Request) As String
        SetText(Auftragskopf("Reparatur", r.Arg(2), "Reparaturauftrag"), "Benutzer", "")
        Return "OK"
    End Function

End Module
