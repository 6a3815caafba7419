' Stand-in server: the Versand scripts of the remoting.asmx service (frmBS24, 25, 26, 26a, 27),
' run against the shipping orders Versandauftrag and VersandPos, the shipped serials VersandSN,
' the print jobs Druckauftrag and the master tables Artikel, Bestand and Seriennummer of
' ServerData.xml.

Public Module Versand

    Private ReadOnly PosSpalten As String() = {"RefIdPos", "PosNr", "ArtikelNr", "ArtikelBez1", "ArtikelBez2",
        "SollMenge", "BME", "SNPflicht", "IstMenge", "Finished"}

    ''' <summary>
    ''' Request: Mandant|UserID|AuftragsNr. Reply: VEKopf CSV RefIdKopf;AuftragsNr;Empfanger;Versandart;
    ''' NOK1 for an unknown order, NOK2 for one that is not open or that another user is shipping.
    ''' Reserves the order for the user.
    ''' </summary>
    <Script("BS24_VE_GET_POS")>
    Function GetKopf(ByVal r As Request) As String
        Dim kopf As DataRow = Find("Versandauftrag", "AuftragsNr", r.Arg(2))
        Dim nok As String = Reservieren(kopf, r.Arg(1))
        If nok <> "" Then Return nok
        Return Csv(New String() {"RefIdKopf", "AuftragsNr", "Empfanger", "Versandart"}, {kopf})
    End Function

    ''' <summary>
    ''' Request: Mandant|UserID|RefIdKopf. Reply: VEPos CSV, every position with IstMenge and
    ''' Finished as booked so far (the client reloads after each booking).
    ''' </summary>
    <Script("BS25_VE_GET_POS")>
    Function GetPos(ByVal r As Request) As String
        Auftragskopf("Versandauftrag", r.Arg(2), "Versandauftrag")
        Return PosCsv(PosSpalten, Rows("VersandPos", "RefIdKopf", r.Arg(2)))
    End Function

    ''' <summary>
    ''' Request: Mandant|UserID|Code|ArtikelNr, Code the raw scan (a label brings its own '|'
    ''' fields, so ArtikelNr is the last field). Reply: CSV PickStart;SN of the serials in stock on
    ''' the pallet Code; "" for a single serial (the client takes it itself); NOK1 when the pallet or
    ''' serial belongs to another article. Refuses a pallet with nothing in stock and a serial no
    ''' longer in stock.
    ''' </summary>
    <Script("BS26_VE_GET_SN")>
    Function GetSn(ByVal r As Request) As String
        Dim artikelNr As String = r.Args(r.Args.Length - 1)
        Dim code As String = String.Join("|", r.Args, 2, Math.Max(r.Args.Length - 3, 0))
        Dim felder As String() = code.Split("|"c)
        If felder.Length >= 4 Then code = felder(3)
        Dim palette As List(Of DataRow) = If(code = "", New List(Of DataRow), Rows("Seriennummer", "Palette", code))
        If palette.Count > 0 Then
            If palette.Any(Function(s) Text(s, "ArtikelNr") <> artikelNr) Then Return "NOK1"
            Dim lager As List(Of DataRow) = palette.Where(Function(s) Text(s, "Status") = "Lager").ToList()
            If lager.Count = 0 Then Throw New Refusal("Palette " & code & " ist nicht am Lager")
            Return Csv(New String() {"PickStart", "SN"},
                       lager.Select(Function(s) New String() {Now.ToString("yyyy-MM-dd HH:mm:ss"), Text(s, "SN")}))
        End If
        Dim sn As DataRow = Find("Seriennummer", "SN", code)
        If sn Is Nothing Then Return ""
        If Text(sn, "ArtikelNr") <> artikelNr Then Return "NOK1"
        If Text(sn, "Status") <> "Lager" Then Throw New Refusal("Seriennummer " & code & " ist nicht am Lager")
        Return ""
    End Function

    ''' <summary>
    ''' Request: Mandant|UserID|RefIdKopf|RefIdPos|SubPos CSV (PickStart;SN)|TransGuid. Ships each
    ''' serial (status Versendet, one less in stock on its bin, a VersandSN row) and adds their
    ''' number to IstMenge (finished once it reaches SollMenge); refuses an empty list and a serial
    ''' that is unknown, of another article, twice in the list or no longer in stock. Reply: OK.
    ''' </summary>
    <Script("BS26_VE_SET_POS")>
    Function SetSnPos(ByVal r As Request) As String
        Return Once(r.Args(r.Args.Length - 1),
                    Function()
                        Dim pos As DataRow = OffenePos(r.Arg(2), r.Arg(3))
                        Dim artikelNr As String = Text(pos, "ArtikelNr")
                        Dim liste As List(Of Dictionary(Of String, String)) = ParseCsv(String.Join("|", r.Args, 4, Math.Max(r.Args.Length - 5, 0)))
                        If liste.Count = 0 Then Throw New Refusal("Keine Seriennummern erfasst")
                        Dim serien As New List(Of DataRow)
                        For Each subPos As Dictionary(Of String, String) In liste
                            Dim sn As DataRow = Find("Seriennummer", "SN", subPos("SN"), "ArtikelNr", artikelNr)
                            If sn Is Nothing Then Throw New Refusal("Seriennummer " & subPos("SN") & " zu Artikel " & artikelNr & " unbekannt")
                            If serien.Contains(sn) Then Throw New Refusal("Seriennummer " & subPos("SN") & " doppelt")
                            If Text(sn, "Status") <> "Lager" Then Throw New Refusal("Seriennummer " & subPos("SN") & " ist nicht am Lager")
                            serien.Add(sn)
                        Next
                        For i As Integer = 0 To serien.Count - 1
                            Wareneingang.BookStock(artikelNr, Text(serien(i), "LO"), Text(serien(i), "LP"), -1D)
                            SetText(serien(i), "Status", "Versendet")
                            AddRow("VersandSN", "RefIdPos", r.Arg(3), "SN", Text(serien(i), "SN"), "PickStart", liste(i)("PickStart"), "Benutzer", r.Arg(1))
                        Next
                        Buchen(pos, serien.Count)
                        Return "OK"
                    End Function)
    End Function

    ''' <summary>
    ''' Request: Mandant|UserID|RefIdKopf|RefIdPos|AnzSN|AnzEtt|Drucker|TransGuid. Records the
    ''' print job in Druckauftrag; refuses an unknown position or printer. Reply: OK.
    ''' </summary>
    <Script("BS26a_VE_SET_PRINT")>
    Function SetPrint(ByVal r As Request) As String
        Return Druckauftrag(r, "VersandPos", "Versandposition", True)
    End Function

    ''' <summary>
    ''' Request: Mandant|UserID|RefIdPos|PickStart|Menge|TransGuid. Takes Menge out of the
    ''' article's stock (bin by bin) and adds it to IstMenge (finished once it reaches SollMenge);
    ''' refuses a negative Menge and more than is in stock. Reply: OK.
    ''' </summary>
    <Script("BS27_VE_SET_POS")>
    Function SetMengePos(ByVal r As Request) As String
        Return Once(r.Arg(5), Function()
                                  Dim pos As DataRow = OffenePos(Nothing, r.Arg(2))
                                  Dim artikelNr As String = Text(pos, "ArtikelNr")
                                  Dim rest As Decimal = Dec(r.Arg(4))
                                  Dim bestand As List(Of DataRow) = Rows("Bestand", "ArtikelNr", artikelNr).
                                      OrderBy(Function(b) Text(b, "LO") & "/" & Text(b, "LP")).ToList()
                                  If rest < 0 OrElse bestand.Sum(Function(b) Dec(Text(b, "Menge"))) < rest Then
                                      Throw New Refusal("Menge " & r.Arg(4) & " von Artikel " & artikelNr & " kann nicht versendet werden")
                                  End If
                                  Buchen(pos, rest)
                                  For Each b As DataRow In bestand
                                      Dim menge As Decimal = Math.Min(rest, Dec(Text(b, "Menge")))
                                      If menge <= 0 Then Continue For
                                      Wareneingang.BookStock(artikelNr, Text(b, "LO"), Text(b, "LP"), -menge)
                                      rest -= menge
                                  Next
                                  Return "OK"
                              End Function)
    End Function

    ''' <summary>
    ''' Request: Mandant|UserID|RefIdKopf. Ends shipping: releases the order and marks it
    ''' versendet when every position is finished. Reply: OK.
    ''' </summary>
    <Script("BS25_VE_SET_END")>
    Function SetEnd(ByVal r As Request) As String
        Return Beenden(Auftragskopf("Versandauftrag", r.Arg(2), "Versandauftrag"), "VersandPos", "versendet")
    End Function

    ''' <summary>Adds a shipped quantity to the position; finished once IstMenge reaches SollMenge.</summary>
    Private Sub Buchen(ByVal pos As DataRow, ByVal menge As Decimal)
        Dim ist As Decimal = Dec(Text(pos, "IstMenge")) + menge
        SetText(pos, "IstMenge", Num(ist))
        SetText(pos, "Finished", If(ist >= Dec(Text(pos, "SollMenge")), "1", "0"))
    End Sub

    ''' <summary>The position (of the order, when given), refused when it is unknown or its order is not open.</summary>
    Private Function OffenePos(ByVal refIdKopf As String, ByVal refIdPos As String) As DataRow
        Return Store.OffenePos("VersandPos", "Versandposition", refIdPos, "Versandauftrag", "Versandauftrag", "Versandauftrag", refIdKopf)
    End Function

End Module
