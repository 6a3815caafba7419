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
        If kopf Is Nothing Then Return "NOK1"
        Dim benutzer As String = Text(kopf, "Benutzer")
        If Text(kopf, "Status") <> "offen" OrElse (benutzer <> "" AndAlso benutzer <> r.Arg(1)) Then Return "NOK2"
        SetText(kopf, "Benutzer", r.Arg(1))
        SetText(kopf, "Lieferschein", r.Arg(3))
        Return Csv(KopfSpalten, {kopf}) & "|" &
            Csv(PosSpalten, Rows("ELBestellPos", "RefIdKopf", Text(kopf, "RefIdKopf")).Select(AddressOf PosZeile))
    End Function

    ''' <summary>
    ''' Request: Mandant|UserID|RefIdPos|PickStart|Menge|Lagerort|Lagerplatz|TransGuid. Adds Menge
    ''' to the position (finished when it reaches SollMenge exactly, as the client counts) and to
    ''' the stock on the bin; refuses an unknown bin. Reply: OK.
    ''' </summary>
    <Script("BS03_EL_SET_POS")>
    Function SetPos(ByVal r As Request) As String
        Return Once(r.Arg(7), Function()
                                  Dim pos As DataRow = OffenePos(r.Arg(2))
                                  If Find("Lagerplatz", "LO", r.Arg(5), "LP", r.Arg(6)) Is Nothing Then
                                      Throw New Refusal("Lagerplatz " & r.Arg(5) & "/" & r.Arg(6) & " unbekannt")
                                  End If
                                  Dim menge As Decimal = Dec(r.Arg(4))
                                  Dim ist As Decimal = Dec(Text(pos, "IstMenge")) + menge
                                  SetText(pos, "IstMenge", Num(ist))
                                  If ist = Dec(Text(pos, "SollMenge")) Then SetText(pos, "Finished", "1")
                                  BookStock(Text(pos, "ArtikelNr"), r.Arg(5), r.Arg(6), menge)
                                  Return "OK"
                              End Function)
    End Function

    ''' <summary>
    ''' Request: Mandant|UserID|RefIdKopf|RefIdPos|AnzSN|AnzEtt|Drucker|TransGuid. Records the
    ''' print job in Druckauftrag. Reply: OK.
    ''' </summary>
    <Script("BS03a_EL_SET_PRINT")>
    Function SetPrint(ByVal r As Request) As String
        Return Once(r.Arg(7), Function()
                                  Dim pos As DataRow = Find("ELBestellPos", "RefIdKopf", r.Arg(2), "RefIdPos", r.Arg(3))
                                  If pos Is Nothing Then Throw New Refusal("Position " & r.Arg(3) & " unbekannt")
                                  AddRow("Druckauftrag", "Skript", r.Script, "RefIdKopf", r.Arg(2), "RefIdPos", r.Arg(3),
                                         "ArtikelNr", Text(pos, "ArtikelNr"), "AnzSN", r.Arg(4), "AnzEtt", r.Arg(5),
                                         "Drucker", r.Arg(6), "Benutzer", r.Arg(1))
                                  Return "OK"
                              End Function)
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
        Dim kopf As DataRow = Bestellung(r.Arg(2))
        SetText(kopf, "Benutzer", "")
        If Rows("ELBestellPos", "RefIdKopf", r.Arg(2), "Finished", "0").Count = 0 Then SetText(kopf, "Status", "erledigt")
        Return "OK"
    End Function

    ''' <summary>Request: Mandant|UserID|RefIdKopf. Drops the receipt without bookings: releases the order. Reply: OK.</summary>
    <Script("BS02_EL_SET_CANCEL")>
    Function SetCancel(ByVal r As Request) As String
        Dim kopf As DataRow = Bestellung(r.Arg(2))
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

    Private Function PosZeile(ByVal p As DataRow) As String()
        Dim art As DataRow = Find("Artikel", "ArtikelNr", Text(p, "ArtikelNr"))
        Return {Text(p, "RefIdPos"), Text(p, "PosNr"), Text(p, "ArtikelNr"), Text(p, "LiefArtikelNr"),
                Text(art, "Bez1"), Text(art, "Bez2"), Text(art, "SNPflicht"), Text(art, "EttPflicht"),
                Text(p, "AnzEtt"), Text(p, "SollMenge"), Num(Dec(Text(p, "IstMenge"))), Text(art, "BME"),
                Text(p, "Lagerort"), Text(p, "Lagerplatz"), Text(p, "Finished")}
    End Function

    Private Function Bestellung(ByVal refIdKopf As String) As DataRow
        Dim kopf As DataRow = Find("ELBestellung", "RefIdKopf", refIdKopf)
        If kopf Is Nothing Then Throw New Refusal("Wareneingang " & refIdKopf & " unbekannt")
        Return kopf
    End Function

    ''' <summary>The position, refused when it is unknown or its order is not open.</summary>
    Private Function OffenePos(ByVal refIdPos As String) As DataRow
        Dim pos As DataRow = Find("ELBestellPos", "RefIdPos", refIdPos)
        If pos Is Nothing Then Throw New Refusal("Position " & refIdPos & " unbekannt")
        If Text(Bestellung(Text(pos, "RefIdKopf")), "Status") <> "offen" Then
            Throw New Refusal("Bestellung zu Position " & refIdPos & " ist nicht offen")
        End If
        Return pos
    End Function

End Module
