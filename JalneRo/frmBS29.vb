' Shows the open inventory positions of the first inventory header in a list and lets the user
' scan or type an article number. Pressing Enter on an empty field opens the selected position in
' frmBS30. Otherwise the input is reduced to an article number and looked up in IVPos. If no
' position matches, the BS29_IV_GET_INFO script is run and a new position is built from the
' returned IVInfo row. Exiting runs BS29_IV_SET_END, clears the header and position tables and
' returns to frmBS28. Proceed must run first because it sets KopfRow, which EndOfList reads.
Imports OpenNETCF.Windows.Forms
Imports DtSt

Public Class frmBS29
    ' BS29
    ' User arbeitet über Listen Positionen-Daten Pflege
    Private KopfRow As DtSt.IVKopfRow

    Friend Sub Proceed(ByVal WithRefresh As Boolean)
        ' Assumes IVKopf holds at least one row; indexing an empty typed table throws.
        KopfRow = MAIN.Data.IVKopf(0)
        txtArtNr.Text = ""
        If WithRefresh Then
            RefreshSml()
        End If
        ' Preselecting the first item lets Enter on an empty field open it straight away; with no
        ' items the index is -1, so EnableButtons disables Next.
        If smlPos.Items.Count > 0 Then smlPos.SelectedIndex = 0 Else smlPos.SelectedIndex = -1
        EnableButtons()
        If MAIN.ActiveWindow Is Me = False Then MAIN.ActiveWindow = Me
        txtArtNr.Focus()
    End Sub

    Private Sub smlPos_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles smlPos.GotFocus
        ' Sends focus back to the text box, so scanner input always lands in txtArtNr even after
        ' the list is touched.
        txtArtNr.Focus()
    End Sub

    Private Sub txtArtNr_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtArtNr.KeyDown
        MAIN.SelectPosition(e, smlPos)
    End Sub

    Private Sub smlPos_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles smlPos.SelectedIndexChanged
        EnableButtons()
        ' Setting SelectedIndex to 0 here raises this event again, so EnableButtons runs a second
        ' time with the corrected index.
        If smlPos.SelectedIndex < 0 OrElse smlPos.SelectedIndex >= smlPos.Items.Count Then
            If smlPos.Items.Count > 0 Then
                smlPos.SelectedIndex = 0
            End If
        End If
    End Sub

    Private Sub txtArtNr_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtArtNr.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            ' entweder wird ein Artkl-Code gescannt / in txt eingetragen 
            If txtArtNr.Text = "" AndAlso smlPos.SelectedIndex > -1 AndAlso smlPos.SelectedIndex < smlPos.Items.Count Then
                btnNextML_Click(Me, Nothing)
            Else
                ' oder manuell einzeln erfasst / mit Maske "grouped" oder scatter
                ' --> In der txtField NUR die ArtNr. nach Parse eintragen
                Dim txt As String
                Dim codeFields As Generic.Dictionary(Of String, String)
                txt = txtArtNr.Text
                ' If the parser returns fields, only the ARTNR entry is kept and written back to
                ' the text box. If it returns Nothing, the raw input is used as the article
                ' number.
                codeFields = MAIN.ArtikelEtikettParser.ParseCode(txtArtNr.Text, True, ProcessId.IV)
                If Not codeFields Is Nothing Then
                    txt = codeFields("ARTNR")
                End If
                txtArtNr.Text = txt

                Dim Row As DtSt.IVPosRow
                Row = LookupPos(txt)
                If Row Is Nothing Then
                    ' BS 29 - DK1 daten sind noch nicht vorhanden
                    ' --> rufe skript BS29_IV_GET_INFO ArtNr
                    ' --> wenn dataset da trage ein in detailbildschirm 
                    ' --> weiter zu BS30
                    If Not GetInfo(txt) Then
                        ' The error is both shown and logged with the article number, and focus
                        ' stays in the field so the user can retry.
                        DalleTro.Windows.Forms.DialogBox.Show(ML.GetTxt("Errors", "BS29ArtNotFound", ""), DalleTro.Windows.Forms.DialogBox.Styles.Err, ML.GetTxt("Errors", "Caption", ""), 0, Nothing)
                        MAIN.Logger.Log(LogType.Error, ProcessId.IV, String.Format("{0} [ArtNr={1}]", ML.GetTxt("Errors", "BS29ArtNotFound", ""), txt))
                        txtArtNr.SelectAll()
                        txtArtNr.Focus()
                        Exit Sub
                    Else
                        ' A result of 1 from the confirmation dialog cancels creating the new
                        ' position.
                        If MAIN.ShowStandardMessageBox("frmBS29b", 1, txt) = 1 Then
                            txtArtNr.SelectAll()
                            txtArtNr.Focus()
                            Exit Sub
                        End If
                        Dim rowInfo As DtSt.IVInfoRow = MAIN.Data.IVInfo(0)
                        ' The new row gets a fresh GUID key and copies its texts and BME from the
                        ' first IVInfo row, which GetInfo has just loaded. AcceptChanges marks it
                        ' as unchanged.
                        Row = MAIN.Data.IVPos.AddIVPosRow(PocketGuid.StringGuid, txt, rowInfo.ArtBez1, rowInfo.ArtBez2, "0", rowInfo.BME, "", "", "0", "1")
                        MAIN.Data.IVPos.AcceptChanges()
                        TakeRow(Row)
                    End If
                Else
                    TakeRow(Row)
                End If
            End If
        End If
    End Sub

    Private Sub btnExitML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExitML.Click
        ' A result of 1 keeps the user on this form; any other answer tries to close the list.
        If MAIN.ShowStandardMessageBox("frmBS29a", 1) = 1 Then
            txtArtNr.SelectAll()
            txtArtNr.Focus()
        Else
            ' Only a successful end script leads back to frmBS28; on "ERROR" the form stays open
            ' without a message.
            If EndOfList() Then
                MAIN.frmBS28.Proceed()
            End If
        End If
    End Sub

    Private Sub btnNextML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNextML.Click
        Dim Row As DtSt.IVPosRow
        ' The Tag holds the IVPosRow stored by RefreshSml. This needs a valid SelectedIndex, which
        ' the enabled button state and the Enter check both ensure.
        Row = CType(CType(smlPos.Items.Item(smlPos.SelectedIndex), SmartListItemWithTag).Tag, DtSt.IVPosRow)
        TakeRow(Row)
    End Sub

    Private Sub TakeRow(ByVal Row As DtSt.IVPosRow)
        MAIN.frmBS30.Proceed(Row)
    End Sub

    Private Sub EnableButtons()
        btnNextML.Enabled = (smlPos.SelectedIndex > -1 AndAlso smlPos.SelectedIndex < smlPos.Items.Count)
    End Sub

    Private Sub RefreshSml()
        Dim Rows As System.Data.DataRow()
        Dim Row As DtSt.IVPosRow
        Dim smItem As SmartListItemWithTag
        Dim i As Integer

        smlPos.BeginUpdate()
        smlPos.Items.Clear()
        smlPos.Items.Sorted = False
        ' Only unfinished positions are listed, kept in table order because sorting is switched
        ' off.
        Rows = MAIN.Data.IVPos.Select("Finished='0'")
        For i = 0 To Rows.Length - 1
            Row = CType(Rows(i), DtSt.IVPosRow)
            smItem = New SmartListItemWithTag
            ' Each item has three lines: article number and BME padded to widths 23 and 4, then
            ' both article texts padded to 30.
            smItem.Text = MAIN.PaddSpaces(New Integer() {23, 4}, New String() {Row.ArtikelNr, Row.BME}, New Boolean() {False, True, False})
            smItem.Text += vbNewLine + MAIN.PaddSpaces(New Integer() {30}, New String() {MAIN.ReplaceAmpersand(Row.ArtikelText1)}, Nothing)
            smItem.Text += vbNewLine + MAIN.PaddSpaces(New Integer() {30}, New String() {MAIN.ReplaceAmpersand(Row.ArtikelText2)}, Nothing)
            smItem.Tag = Row
            smlPos.Items.Add(smItem)
        Next
        smlPos.EndUpdate()
    End Sub

    Private Function LookupPos(ByVal ArtNr As String) As DtSt.IVPosRow
        ' Single quotes are doubled for the filter expression, so O'Neil becomes 'O''Neil', and
        ' Nothing is treated as an empty string. Only the first match is returned.
        For Each Row As DtSt.IVPosRow In MAIN.Data.IVPos.Select("ArtikelNr='" + If(ArtNr, "").Replace("'", "''") + "'")
            Return Row
        Next
        Return Nothing
    End Function

    Private Function EndOfList() As Boolean
        ' Any trimmed result other than "ERROR" counts as success, including an empty string.
        Select Case MAIN.Scripter.ExecuteScript("BS29_IV_SET_END", KopfRow.RefIdKopf, True).Trim
            Case "ERROR"
                Return False
            Case Else
                MAIN.Data.IVKopf.Clear()
                MAIN.Data.IVPos.Clear()
                MAIN.Data.IVKopf.AcceptChanges()
                MAIN.Data.IVPos.AcceptChanges()
                Return True
        End Select
    End Function

    Private Function GetInfo(ByVal ArtNr As String) As Boolean
        ' rufe skript BS29_IV_GET_INFO (ArtNr:String) auf
        Dim x As String
        ' "ERROR" and "NOK1" mean failure. Any other text is parsed as CSV into a freshly cleared
        ' IVInfo table, and success requires at least one row.
        x = MAIN.Scripter.ExecuteScript("BS29_IV_GET_INFO", New String() {ArtNr}, "|", True).Trim
        Select Case x
            Case "ERROR"
                Return False
            Case "NOK1"
                Return False
            Case Else
                MAIN.Data.IVInfo.Clear()
                If MAIN.ConvertCSV(x, MAIN.Data.IVInfo) Is Nothing Then
                    Return False
                Else
                    MAIN.Data.IVInfo.AcceptChanges()
                    If MAIN.Data.IVInfo.Count > 0 Then
                        '   BME, ArtBez1, Artbez2...
                        Return True
                    Else
                        Return False
                    End If
                End If
        End Select
    End Function

End Class
