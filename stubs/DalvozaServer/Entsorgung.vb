' Stand-in server: the Entsorgung scripts of the remoting.asmx service (frmBS31), run against the
' master tables Artikel, Seriennummer and Bestand of ServerData.xml.

Public Module Entsorgung

    ''' <summary>
    ''' Request: Mandant|UserID|ArtikelNr (the ARTNR of the scanned label, or the typed text).
    ''' Reply: ENTInfo CSV ArtBez1;ArtBez2, one row; NOK1 for an unknown article.
    ''' </summary>
    <Script("BS31_ENT_GET_INFO")>
    Function GetInfo(ByVal r As Request) As String
        Dim art As DataRow = Find("Artikel", "ArtikelNr", r.Arg(2))
        If art Is Nothing Then Return "NOK1"
        Return Csv(New String() {"ArtBez1", "ArtBez2"}, New String()() {New String() {Text(art, "Bez1"), Text(art, "Bez2")}})
    End Function

    ''' <summary>
    ''' Request: Mandant|UserID|ArtikelNr|SN. Books the serial out: status Entsorgt, one less in
    ''' stock on its bin; refuses a serial that is unknown for the article or not in stock. Reply: OK.
    ''' </summary>
    <Script("BS31_ENT_SET_POS")>
    Function SetPos(ByVal r As Request) As String
        Dim sn As DataRow = Find("Seriennummer", "SN", r.Arg(3), "ArtikelNr", r.Arg(2))
        If sn Is Nothing Then Throw New Refusal("Seriennummer " & r.Arg(3) & " zu Artikel " & r.Arg(2) & " unbekannt")
        If Text(sn, "Status") <> "Lager" Then Throw New Refusal("Seriennummer " & r.Arg(3) & " ist nicht am Lager")
        Wareneingang.BookStock(r.Arg(2), Text(sn, "LO"), Text(sn, "LP"), -1D)
        SetText(sn, "Status", "Entsorgt")
        Return "OK"
    End Function

End Module
