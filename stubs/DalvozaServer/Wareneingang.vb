' Stand-in server: the Wareneingang scripts of the remoting.asmx service (frmBS1, 2, 3, 3a, 4),
' run against the delivery orders ELBestellung and ELBestellPos, the print jobs Druckauftrag and
' the master tables Artikel, Lagerplatz and Bestand of ServerData.xml. Also holds the stock
' bookings the other workflows share.

Public Module Wareneingang

    Private ReadOnly KopfSpalten As String() = {"RefIdKopf", "BestellNr", "LieferantNr", "LieferantName"}
    Private ReadOnly PosSpalten As String() = {"RefIdPos", "PosNr", "ArtikelNr", "LiefArtikelNr", "ArtikelBez1", "ArtikelBez2",
        "SNPflicht", "EttPflicht", "AnzEtt", "SollMenge", "IstMenge", "BME", "Lagerort", "Lagerplatz", "Finished"}

    ''' <summary>
    ''' Request: Mandant|UserID|BestellNr ("01/00004711")|Lieferschein. Reply: ELKopf CSV|ELPos CSV,
    ''' every position with what is booked so far; NOK1 for an unknown order, NOK2 for one that is
    ''' not open or that another user is receiving. Reserves the order for the user.
    ''' </summary>
    <Script("BS01_EL_GET_POS")>
    Function GetPos(ByVal r As Request) As String
        Dim kopf As DataRow = Find("ELBestellung", "BestellNr", r.Arg(2))
        Dim nok As String = Reservieren(kopf, r.Arg(1))
        If nok <> "" Then Return nok
        SetText(kopf, "Lieferschein", r.Arg(3))
        Return Csv(KopfSpalten, {kopf}) & "|" & PosCsv(PosSpalten, Rows("ELBestellPos", "RefIdKopf", Text(kopf, "RefIdKopf")))
    End Function

    ''' <summary>
    ''' Request: Mandant|UserID|RefIdPos|PickStart|Menge|Lagerort|Lagerplatz|TransGuid. Adds Menge
    ''' to the position (finished when it reaches SollMenge exactly, as the client counts) and to
    ''' the stock on the bin; refuses an unknown bin. Reply: OK.
    ''' </summary>
    <Script("BS03_EL_SET_POS")>
    Function SetPos(ByVal r As Request) As String
        Return Once(r.Arg(7), Function()
                                  BookPosition(OffenePos("ELBestellPos", "Position", r.Arg(2), "ELBestellung", "Wareneingang", "Bestellung"),
                                               r.Arg(4), r.Arg(5), r.Arg(6), "")
                                  Return "OK"
                              End Function)
    End Function

    ''' <summary>
    ''' Request: Mandant|UserID|RefIdKopf|RefIdPos|AnzSN|AnzEtt|Drucker|TransGuid. Records the
    ''' print job in Druckauftrag. Reply: OK.
    ''' </summary>
    <Script("BS03a_EL_SET_PRINT")>
    Function SetPrint(ByVal r As Request) As String
        Return Druckauftrag(r, "ELBestellPos", "Position", False)
    End Function

    ''' <summary>Request: Mandant|UserID|ArtikelNr. Reply: ELInfo CSV LO;LP;Menge;BME, one row per bin holding the article.</summary>
    <Script("BS04_EL_GET_INFO")>
    Function GetInfo(ByVal r As Request) As String
        Dim bme As String = Text(Find("Artikel", "ArtikelNr", r.Arg(2)), "BME")
        Return Csv(New String() {"LO", "LP", "Menge", "BME"},
                   Rows("Bestand", "ArtikelNr", r.Arg(2)).Where(Function(b) Dec(Text(b, "Menge")) <> 0).
                   OrderBy(Function(b) Text(b, "LO") & "/" & Text(b, "LP")).
                   Select(Function(b) New String() {Text(b, "LO"), Text(b, "LP"), Num(Dec(Text(b, "Menge"))), bme}))
    End Function

    ''' <summary>
    ''' Request: Mandant|UserID|RefIdKopf. Ends the receipt: releases the order and closes it when
    ''' every position is finished. Reply: OK.
    ''' </summary>
    <Script("BS02_EL_SET_END")>
    Function SetEnd(ByVal r As Request) As String
        Return Beenden(Auftragskopf("ELBestellung", r.Arg(2), "Wareneingang"), "ELBestellPos", "erledigt")
    End Function

    ''' <summary>Request: Mandant|UserID|RefIdKopf. Drops the receipt without bookings: releases the order. Reply: OK.</summary>
    <Script("BS02_EL_SET_CANCEL")>
    Function SetCancel(ByVal r As Request) As String
        Dim kopf As DataRow = Auftragskopf("ELBestellung", r.Arg(2), "Wareneingang")
        SetText(kopf, "Benutzer", "")
        SetText(kopf, "Lieferschein", "")
        Return "OK"
    End Function

    ''' <summary>The article's stock on a bin, 0 without a Bestand row.</summary>
    Public Function StockOf(ByVal artikelNr As String, ByVal lo As String, ByVal lp As String) As Decimal
        Return Dec(Text(Find("Bestand", "ArtikelNr", artikelNr, "LO", lo, "LP", lp), "Menge"))
    End Function

    ''' <summary>Adds a quantity (negative: takes it out) to the article's stock on a bin.</summary>
    Public Sub BookStock(ByVal artikelNr As String, ByVal lo As String, ByVal lp As String, ByVal menge As Decimal)
        Dim b As DataRow = Find("Bestand", "ArtikelNr", artikelNr, "LO", lo, "LP", lp)
        If b Is Nothing Then b = AddRow("Bestand", "ArtikelNr", artikelNr, "LO", lo, "LP", lp, "Menge", "0")
        SetText(b, "Menge", Num(Dec(Text(b, "Menge")) + menge))
    End Sub

    ''' <summary>Refuses a bin that is not in Lagerplatz.</summary>
    Public Sub CheckBin(ByVal lo As String, ByVal lp As String)
        If Find("Lagerplatz", "LO", lo, "LP", lp) Is Nothing Then Throw New Refusal("Lagerplatz " & lo & "/" & lp & " unbekannt")
    End Sub

    ''' <summary>
    ''' Books Menge of a position to a bin: adds it to IstMenge (finished when it reaches SollMenge
    ''' exactly, as the client counts) and to the stock on the bin, and puts each serial of the SubPos
    ''' CSV (…;SN) there; refuses an unknown bin. Returns the serials.
    ''' </summary>
    Public Function BookPosition(ByVal pos As DataRow, ByVal menge As String, ByVal lo As String, ByVal lp As String, ByVal subPos As String) As List(Of String)
        CheckBin(lo, lp)
        Dim artikelNr As String = Text(pos, "ArtikelNr")
        Dim m As Decimal = Dec(menge)
        Dim ist As Decimal = Dec(Text(pos, "IstMenge")) + m
        SetText(pos, "IstMenge", Num(ist))
        If ist = Dec(Text(pos, "SollMenge")) Then SetText(pos, "Finished", "1")
        BookStock(artikelNr, lo, lp, m)
        Dim serien As New List(Of String)
        For Each s As Dictionary(Of String, String) In ParseCsv(subPos)
            Dim sn As DataRow = Find("Seriennummer", "SN", s("SN"))
            If sn Is Nothing Then sn = AddRow("Seriennummer", "SN", s("SN"), "Palette", "")
            SetText(sn, "ArtikelNr", artikelNr)
            SetText(sn, "LO", lo)
            SetText(sn, "LP", lp)
            SetText(sn, "Status", "Lager")
            serien.Add(s("SN"))
        Next
        Return serien
    End Function

End Module
