' Stand-in server: the Konfiguration scripts of the remoting.asmx service (frmBS18, 19, 21), run
' against the configuration orders KOFAuftrag and KOFAuftragPos, the built-in components
' KOFStueckliste, the removals KOFAusbau and the master tables Artikel, Lagerplatz, Bestand and
' Seriennummer of ServerData.xml.

Public Module Konfiguration

    Private ReadOnly KopfSpalten As String() = {"RefIdKopf", "AuftragsNr"}
    Private ReadOnly PosSpalten As String() = {"RefIdPos", "PosNr", "ArtikelNr", "ArtikelBez1", "ArtikelBez2", "SollMenge", "BME", "SNPflicht"}

    ''' <summary>
    ''' Request: Mandant|UserID|AuftragsNr. Reply: KOFKopf CSV|KOFPos CSV; NOK1 for an unknown
    ''' order, NOK2 for one that is not open or that another user is configuring. Reserves the
    ''' order for the user.
    ''' </summary>
    <Script("BS18_KOF_GET_POS")>
    Function GetPos(ByVal r As Request) As String
        Dim kopf As DataRow = Find("KOFAuftrag", "AuftragsNr", r.Arg(2))
        Dim nok As String = Reservieren(kopf, r.Arg(1))
        If nok <> "" Then Return nok
        Return Csv(KopfSpalten, {kopf}) & "|" & PosCsv(PosSpalten, Rows("KOFAuftragPos", "RefIdKopf", Text(kopf, "RefIdKopf")))
    End Function

    ''' <summary>
    ''' Request: Mandant|UserID|RefIdKopf|KOFBom CSV (RefIdPosHaupt;RefIdPosKomp;SnNrHaput;SnNrKomp)|
    ''' KOFDef CSV (RefIdPos;SnNr;LagerOrt;LagerPlatz;Defekt)|TransGuid. First records each removal
    ''' in KOFAusbau and puts the serial on its bin (out of the unit it was built into, or off its
    ''' old bin; Defekt kept), then builds each component serial into its main unit (a
    ''' KOFStueckliste row), taking it off its bin. Refuses, and changes nothing, for an order the
    ''' user has not reserved, a position not of the order, an unknown bin, a serial to build in
    ''' that is unknown for the position's article, or a component not in stock. Reply: OK.
    ''' </summary>
    <Script("BS21_KOF_SET_POS")>
    Function SetPos(ByVal r As Request) As String
        Return Once(r.Arg(5), Function()
                                  Dim kopf As DataRow = Find("KOFAuftrag", "RefIdKopf", r.Arg(2))
                                  If kopf Is Nothing OrElse Text(kopf, "Status") <> "offen" OrElse Text(kopf, "Benutzer") <> r.Arg(1) Then
                                      Throw New Refusal("Lagerauftrag " & r.Arg(2) & " ist nicht reserviert")
                                  End If
                                  Store.Data.AcceptChanges()
                                  Try
                                      For Each d As Dictionary(Of String, String) In ParseCsv(r.Arg(4))
                                          Dim pos As DataRow = Position(r.Arg(2), d("RefIdPos"))
                                          Wareneingang.CheckBin(d("LagerOrt"), d("LagerPlatz"))
                                          AddRow("KOFAusbau", "RefIdKopf", r.Arg(2), "RefIdPos", d("RefIdPos"), "SnNr", d("SnNr"),
                                                 "LagerOrt", d("LagerOrt"), "LagerPlatz", d("LagerPlatz"), "Defekt", d("Defekt"))
                                          Dim sn As DataRow = Find("Seriennummer", "SN", d("SnNr"), "ArtikelNr", Text(pos, "ArtikelNr"))
                                          If Text(sn, "Status") = "verbaut" Then
                                              For Each b As DataRow In Rows("KOFStueckliste", "SnNrKomp", d("SnNr"), "Status", "verbaut")
                                                  SetText(b, "Status", "ausgebaut")
                                              Next
                                          ElseIf Text(sn, "Status") = "Lager" Then
                                              Wareneingang.BookStock(Text(sn, "ArtikelNr"), Text(sn, "LO"), Text(sn, "LP"), -1D)
                                          Else
                                              ' Taking out a serial the order refused (another article, not in stock) only corrects the list.
                                              Continue For
                                          End If
                                          Wareneingang.BookStock(Text(sn, "ArtikelNr"), d("LagerOrt"), d("LagerPlatz"), 1D)
                                          SetText(sn, "LO", d("LagerOrt"))
                                          SetText(sn, "LP", d("LagerPlatz"))
                                          SetText(sn, "Status", "Lager")
                                          SetText(sn, "Defekt", d("Defekt"))
                                      Next
                                      For Each b As Dictionary(Of String, String) In ParseCsv(r.Arg(3))
                                          Serial(Position(r.Arg(2), b("RefIdPosHaupt")), b("SnNrHaput"))
                                          Dim sn As DataRow = Serial(Position(r.Arg(2), b("RefIdPosKomp")), b("SnNrKomp"))
                                          If Find("KOFStueckliste", "SnNrKomp", b("SnNrKomp"), "SnNrHaupt", b("SnNrHaput"), "Status", "verbaut") IsNot Nothing Then Continue For
                                          If Text(sn, "Status") <> "Lager" Then
                                              Throw New Refusal("Seriennummer " & b("SnNrKomp") & " ist nicht am Lager")
                                          End If
                                          Wareneingang.BookStock(Text(sn, "ArtikelNr"), Text(sn, "LO"), Text(sn, "LP"), -1D)
                                          SetText(sn, "LO", "")
                                          SetText(sn, "LP", "")
                                          SetText(sn, "Status", "verbaut")
                                          AddRow("KOFStueckliste", "RefIdKopf", r.Arg(2), "RefIdPosHaupt", b("RefIdPosHaupt"), "RefIdPosKomp", b("RefIdPosKomp"),
                                                 "SnNrHaupt", b("SnNrHaput"), "SnNrKomp", b("SnNrKomp"), "Status", "verbaut")
                                      Next
                                  Catch ex As Exception
                                      Store.Data.RejectChanges()
                                      Throw
                                  End Try
                                  Return "OK"
                              End Function)
    End Function

    ''' <summary>
    ''' Request: Mandant|UserID|RefIdKopf. Ends the configuration: releases the order and closes it
    ''' when every component position (Typ K) with serial duty has SollMenge serials built in.
    ''' Reply: OK.
    ''' </summary>
    <Script("BS19_KOF_SET_END")>
    Function SetEnd(ByVal r As Request) As String
        Dim kopf As DataRow = Auftragskopf("KOFAuftrag", r.Arg(2), "Lagerauftrag")
        SetText(kopf, "Benutzer", "")
        If Rows("KOFAuftragPos", "RefIdKopf", r.Arg(2), "Typ", "K").All(
            Function(p) Text(Find("Artikel", "ArtikelNr", Text(p, "ArtikelNr")), "SNPflicht") <> "1" OrElse
                Rows("KOFStueckliste", "RefIdPosKomp", Text(p, "RefIdPos"), "Status", "verbaut").Count >= Dec(Text(p, "SollMenge"))) Then
            SetText(kopf, "Status", "erledigt")
        End If
        Return "OK"
    End Function

    ''' <summary>The position of the order, refused when the order has none with this id.</summary>
    Private Function Position(ByVal refIdKopf As String, ByVal refIdPos As String) As DataRow
        Dim pos As DataRow = Find("KOFAuftragPos", "RefIdKopf", refIdKopf, "RefIdPos", refIdPos)
        If pos Is Nothing Then Throw New Refusal("Position " & refIdPos & " nicht im Lagerauftrag")
        Return pos
    End Function

    ''' <summary>The serial of the position's article, refused when it is unknown or belongs to another article.</summary>
    Private Function Serial(ByVal pos As DataRow, ByVal sn As String) As DataRow
        Dim row As DataRow = Find("Seriennummer", "SN", sn, "ArtikelNr", Text(pos, "ArtikelNr"))
        If row Is Nothing Then Throw New Refusal("Seriennummer " & sn & " zu Artikel " & Text(pos, "ArtikelNr") & " unbekannt")
        Return row
    End Function

End Module
