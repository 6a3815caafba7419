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
        If kopf Is Nothing Then Return "NOK1"
        Dim benutzer As String = Text(kopf, "Benutzer")
        If Text(kopf, "Status") <> "offen" OrElse (benutzer <> "" AndAlso benutzer <> r.Arg(1)) Then Return "NOK2"
        SetText(kopf, "Benutzer", r.Arg(1))
        Return Csv(KopfSpalten, {kopf}) & "|" &
            Csv(PosSpalten, Rows("ReparaturPos", "RefIdKopf", Text(kopf, "RefIdKopf")).Select(AddressOf PosZeile))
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
        Return Once(r.Arg(7), Function()
                                  Dim pos As DataRow = Find("ReparaturPos", "RefIdKopf", r.Arg(2), "RefIdPos", r.Arg(3))
                                  If pos Is Nothing Then Throw New Refusal("Reparaturposition " & r.Arg(3) & " unbekannt")
                                  If Find("Values", "Key", "Printer", "ID", r.Arg(6)) Is Nothing Then
                                      Throw New Refusal("Drucker " & r.Arg(6) & " unbekannt")
                                  End If
                                  AddRow("Druckauftrag", "Skript", r.Script, "RefIdKopf", r.Arg(2), "RefIdPos", r.Arg(3),
                                         "ArtikelNr", Text(pos, "ArtikelNr"), "AnzSN", r.Arg(4), "AnzEtt", r.Arg(5),
                                         "Drucker", r.Arg(6), "Benutzer", r.Arg(1))
                                  Return "OK"
                              End Function)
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
                                  Dim pos As DataRow = OffenePos(r.Arg(2))
                                  If Find("Lagerplatz", "LO", r.Arg(5), "LP", r.Arg(6)) Is Nothing Then
                                      Throw New Refusal("Lagerplatz " & r.Arg(5) & "/" & r.Arg(6) & " unbekannt")
                                  End If
                                  Dim artikelNr As String = Text(pos, "ArtikelNr")
                                  Dim repNr As String = Text(Find("Reparatur", "RefIdKopf", Text(pos, "RefIdKopf")), "RepNr")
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
                                      AddRow("ReparaturInfo", "SN", subPos("SN"), "ArtikelNr", artikelNr,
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
        Dim kopf As DataRow = Auftrag(r.Arg(2))
        SetText(kopf, "Benutzer", "")
        If Rows("ReparaturPos", "RefIdKopf", r.Arg(2), "Finished", "0").Count = 0 Then SetText(kopf, "Status", "abgeschlossen")
        Return "OK"
    End Function

    ''' <summary>Request: Mandant|UserID|RefIdKopf. Drops the repair order without bookings: releases it. Reply: OK.</summary>
    <Script("BS10_REP_SET_CANCEL")>
    Private Function SetCancel(ByVal r As Request) As String
        SetText(Auftrag(r.Arg(2)), "Benutzer", "")
        Return "OK"
    End Function

    Private Function PosZeile(ByVal p As DataRow) As String()
        Dim art As DataRow = Find("Artikel", "ArtikelNr", Text(p, "ArtikelNr"))
        Return {Text(p, "RefIdPos"), Text(p, "PosNr"), Text(p, "ArtikelNr"),
                Text(art, "Bez1"), Text(art, "Bez2"), Text(art, "SNPflicht"), Text(art, "EttPflicht"),
                Text(p, "AnzEtt"), Text(p, "SollMenge"), Num(Dec(Text(p, "IstMenge"))), Text(art, "BME"),
                Text(p, "Lagerort"), Text(p, "Lagerplatz"), Text(p, "Finished")}
    End Function

    Private Function Auftrag(ByVal refIdKopf As String) As DataRow
        Dim kopf As DataRow = Find("Reparatur", "RefIdKopf", refIdKopf)
        If kopf Is Nothing Then Throw New Refusal("Reparaturauftrag " & refIdKopf & " unbekannt")
        Return kopf
    End Function

    ''' <summary>The position, refused when it is unknown or its order is not open.</summary>
    Private Function OffenePos(ByVal refIdPos As String) As DataRow
        Dim pos As DataRow = Find("ReparaturPos", "RefIdPos", refIdPos)
        If pos Is Nothing Then Throw New Refusal("Reparaturposition " & refIdPos & " unbekannt")
        If Text(Auftrag(Text(pos, "RefIdKopf")), "Status") <> "offen" Then
            Throw New Refusal("Reparaturauftrag zu Position " & refIdPos & " ist nicht offen")
        End If
        Return pos
    End Function

End Module
