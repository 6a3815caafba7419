' Stand-in server: the Kommissionierung scripts of the remoting.asmx service (frmBS15, 16, 17), run
' against the delivery notes KOLieferschein and KOLieferscheinPos and the master tables Artikel,
' Lagerplatz and Bestand of ServerData.xml.

Public Module Kommissionierung

    Private ReadOnly KopfSpalten As String() = {"RefIdKopf", "AuftragsNr"}
    Private ReadOnly PosSpalten As String() = {"RefIdKopf", "RefIdPos", "PosNr", "ArtikelNr", "ArtikelBez1", "ArtikelBez2",
        "SNPflicht", "Ziel", "SollMenge", "IstMenge", "BME", "Lagerort", "Lagerplatz", "Finished"}

    ''' <summary>
    ''' Request: Mandant|UserID|LS number. Reply: KOKopf CSV|KOPos CSV, every position with what is
    ''' picked so far; NOK1 for an unknown note, NOK2 for a closed one or one another user has
    ''' collected. Reserves the note for the user.
    ''' </summary>
    <Script("BS15_KO_GET_POS")>
    Function GetPos(ByVal r As Request) As String
        Dim kopf As DataRow = Find("KOLieferschein", "AuftragsNr", r.Arg(2))
        If kopf Is Nothing Then Return "NOK1"
        Dim benutzer As String = Text(kopf, "Benutzer")
        If Text(kopf, "Status") = "abgeschlossen" OrElse (benutzer <> "" AndAlso benutzer <> r.Arg(1)) Then Return "NOK2"
        SetText(kopf, "Benutzer", r.Arg(1))
        Return Csv(KopfSpalten, {kopf}) & "|" & PosCsv(PosSpalten, Rows("KOLieferscheinPos", "RefIdKopf", Text(kopf, "RefIdKopf")))
    End Function

    ''' <summary>Request: Mandant|UserID|RefIdKopf;RefIdKopf…. Releases the notes; picks stay booked. Reply: OK.</summary>
    <Script("BS15_KO_SET_CANCEL")>
    Function SetCancel(ByVal r As Request) As String
        Freigeben(r.Arg(2), Nothing)
        Return "OK"
    End Function

    ''' <summary>
    ''' Request: Mandant|UserID|RefIdPos|PickStart|Menge|Lagerort|Lagerplatz|TransGuid, Menge as
    ''' typed (',' or '.'). Adds Menge to the position (finished when it reaches SollMenge exactly,
    ''' as the client counts) and takes it out of the stock on the bin; refuses a note the user has
    ''' not collected, an unknown bin or one holding less. Reply: OK.
    ''' </summary>
    <Script("BS17_KO_SET_POS")>
    Function SetPos(ByVal r As Request) As String
        Return Once(r.Arg(7), Function()
                                  Dim pos As DataRow = Find("KOLieferscheinPos", "RefIdPos", r.Arg(2))
                                  If pos Is Nothing Then Throw New Refusal("Position " & r.Arg(2) & " unbekannt")
                                  Dim kopf As DataRow = Find("KOLieferschein", "RefIdKopf", Text(pos, "RefIdKopf"))
                                  If Text(kopf, "Benutzer") <> r.Arg(1) Then
                                      Throw New Refusal("Lieferschein " & Text(kopf, "AuftragsNr") & " ist nicht erfasst")
                                  End If
                                  Dim artNr As String = Text(pos, "ArtikelNr"), lo As String = r.Arg(5), lp As String = r.Arg(6)
                                  Wareneingang.CheckBin(lo, lp)
                                  Dim menge As Decimal = Dec(r.Arg(4))
                                  If menge <= 0 OrElse Wareneingang.StockOf(artNr, lo, lp) < menge Then
                                      Throw New Refusal("Menge auf " & lo & "/" & lp & " nicht vorhanden")
                                  End If
                                  Dim ist As Decimal = Dec(Text(pos, "IstMenge")) + menge
                                  SetText(pos, "IstMenge", Num(ist))
                                  If ist = Dec(Text(pos, "SollMenge")) Then SetText(pos, "Finished", "1")
                                  Wareneingang.BookStock(artNr, lo, lp, -menge)
                                  Return "OK"
                              End Function)
    End Function

    ''' <summary>Request: Mandant|UserID|RefIdKopf;RefIdKopf…. Closes and releases the notes. Reply: 0 (no errors).</summary>
    <Script("BS16_KO_SET_END")>
    Function SetEnd(ByVal r As Request) As String
        Freigeben(r.Arg(2), "abgeschlossen")
        Return "0"
    End Function

    ''' <summary>
    ''' Request: Mandant|UserID|RefIdKopf;RefIdKopf…. Pauses and releases the notes; a later
    ''' BS15_KO_GET_POS hands them out again with what is picked. Reply: 0 (no errors).
    ''' </summary>
    <Script("BS16_KO_SET_PAUSE")>
    Function SetPause(ByVal r As Request) As String
        Freigeben(r.Arg(2), "pausiert")
        Return "0"
    End Function

    ''' <summary>The notes of a ';'-separated RefIdKopf list, refused when one is unknown.</summary>
    Private Function Lieferscheine(ByVal ids As String) As List(Of DataRow)
        Dim result As New List(Of DataRow)
        For Each id As String In ids.Split(";"c)
            result.Add(Auftragskopf("KOLieferschein", id, "Lieferschein"))
        Next
        Return result
    End Function

    ''' <summary>Releases the notes of a ';'-separated RefIdKopf list, setting their status when one is given.</summary>
    Private Sub Freigeben(ByVal ids As String, ByVal status As String)
        For Each kopf As DataRow In Lieferscheine(ids)
            If status IsNot Nothing Then SetText(kopf, "Status", status)
            SetText(kopf, "Benutzer", "")
        Next
    End Sub

End Module
