' Stand-in server: the Inventur scripts of the remoting.asmx service (frmBS28, 29, 30), run
' against the inventory lists Inventurliste (one per list number and location) and InventurPos
' and the master tables Artikel, Lagerplatz and Bestand of ServerData.xml.

Public Module Inventur

    ''' <summary>
    ''' Request: Mandant|UserID|InvList|LO. Reply: IVKopf CSV (RefIdKopf;LO;InvList)|IVPos CSV
    ''' (RefIdPos;ArtikelNr;ArtikelText1;ArtikelText2;SollMenge;BME;Pos;LP;Finished;IsNew), SollMenge
    ''' the stock on the bin now, Finished 1 for counted positions; NOK1 for an unknown or closed
    ''' list, NOK2 for a location the list does not cover.
    ''' </summary>
    <Script("BS28_IV_GET_POS")>
    Function GetPos(ByVal r As Request) As String
        Dim listen As List(Of DataRow) = Rows("Inventurliste", "InvList", r.Arg(2))
        If listen.Count = 0 Then Return "NOK1"
        Dim kopf As DataRow = listen.FirstOrDefault(Function(l) Text(l, "LO") = r.Arg(3))
        If kopf Is Nothing Then Return "NOK2"
        If Text(kopf, "Status") <> "offen" Then Return "NOK1"
        Dim lo As String = Text(kopf, "LO")
        Return Csv(New String() {"RefIdKopf", "LO", "InvList"}, {kopf}) & "|" &
            Csv(New String() {"RefIdPos", "ArtikelNr", "ArtikelText1", "ArtikelText2", "SollMenge", "BME", "Pos", "LP", "Finished", "IsNew"},
                Rows("InventurPos", "RefIdKopf", Text(kopf, "RefIdKopf")).Select(
                Function(p)
                    Dim art As DataRow = Find("Artikel", "ArtikelNr", Text(p, "ArtikelNr"))
                    Return New String() {Text(p, "RefIdPos"), Text(p, "ArtikelNr"), Text(art, "Bez1"), Text(art, "Bez2"),
                        Num(Wareneingang.StockOf(Text(p, "ArtikelNr"), lo, Text(p, "LP"))), Text(art, "BME"),
                        Text(p, "Pos"), Text(p, "LP"), Text(p, "Finished"), "0"}
                End Function))
    End Function

    ''' <summary>Request: Mandant|UserID|ArtikelNr. Reply: IVInfo CSV ArtBez1;ArtBez2;BME, one row; NOK1 for an unknown article.</summary>
    <Script("BS29_IV_GET_INFO")>
    Function GetInfo(ByVal r As Request) As String
        Return Umlagerung.GetText(r)
    End Function

    ''' <summary>
    ''' Request: Mandant|UserID|RefIdKopf|LO|RefIdPos|Menge|LP|PickStart|IsNew|ArtikelNr|ArtikelText1|
    ''' ArtikelText2|BME. Stores the counted Menge (the last count wins) on the position, or with
    ''' IsNew 1 on a new position under the client's RefIdPos; refuses a closed list, another
    ''' location, an unknown bin or position. Reply: OK.
    ''' </summary>
    <Script("BS30_IV_SET_POS")>
    Function SetPos(ByVal r As Request) As String
        Dim kopf As DataRow = OffeneListe(r.Arg(2))
        If Text(kopf, "LO") <> r.Arg(3) Then Throw New Refusal("Lagerort " & r.Arg(3) & " nicht in Inventurliste " & Text(kopf, "InvList"))
        Wareneingang.CheckBin(r.Arg(3), r.Arg(6))
        Dim pos As DataRow = Find("InventurPos", "RefIdKopf", r.Arg(2), "RefIdPos", r.Arg(4))
        If pos Is Nothing Then
            If r.Arg(8) <> "1" Then Throw New Refusal("Inventurposition " & r.Arg(4) & " unbekannt")
            pos = AddRow("InventurPos", "RefIdKopf", r.Arg(2), "RefIdPos", r.Arg(4), "Pos", "", "ArtikelNr", r.Arg(9), "LP", r.Arg(6))
        End If
        SetText(pos, "IstMenge", Num(Dec(r.Arg(5))))
        SetText(pos, "Zaehlzeit", r.Arg(7))
        SetText(pos, "Benutzer", r.Arg(1))
        SetText(pos, "Finished", "1")
        Return "OK"
    End Function

    ''' <summary>
    ''' Request: Mandant|UserID|RefIdKopf. Ends counting: closes the list, stores each counted
    ''' position's difference to the stock on its bin and books it. Reply: OK.
    ''' </summary>
    <Script("BS29_IV_SET_END")>
    Function SetEnd(ByVal r As Request) As String
        Dim kopf As DataRow = OffeneListe(r.Arg(2))
        Dim lo As String = Text(kopf, "LO")
        For Each p As DataRow In Rows("InventurPos", "RefIdKopf", r.Arg(2), "Finished", "1")
            Dim differenz As Decimal = Dec(Text(p, "IstMenge")) - Wareneingang.StockOf(Text(p, "ArtikelNr"), lo, Text(p, "LP"))
            SetText(p, "Differenz", Num(differenz))
            Wareneingang.BookStock(Text(p, "ArtikelNr"), lo, Text(p, "LP"), differenz)
        Next
        SetText(kopf, "Status", "abgeschlossen")
        Return "OK"
    End Function

    ''' <summary>The list, refused when it is unknown or closed.</summary>
    Private Function OffeneListe(ByVal refIdKopf As String) As DataRow
        Dim kopf As DataRow = Auftragskopf("Inventurliste", refIdKopf, "Inventurliste")
        If Text(kopf, "Status") <> "offen" Then Throw New Refusal("Inventurliste " & Text(kopf, "InvList") & " ist abgeschlossen")
        Return kopf
    End Function

End Module
