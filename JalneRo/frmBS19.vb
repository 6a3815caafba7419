' Shows the position rows of the current KOF header as a list and lets the user pick one, either
' by scanning or typing an article number or by pressing Enter on the highlighted item. Proceed
' must run first: it caches header row 0, optionally reloads the list, selects the first item and
' focuses the input box. Scanned text is split by the label parser into an article number and a
' serial number, looked up in KOFPos, and passed to frmBS20 only when the row's SNPflicht is "1".
' Back runs a script that ends the header and, unless it answers ERROR, empties both tables and
' returns to frmBS18.
Imports DalleTro.Windows.Forms

Public Class frmBS19
    ''' <summary>
    ''' Set by Proceed; EndOfList reads its RefIdKopf, so Proceed must have run before Back is
    ''' pressed.
    ''' </summary>
    Dim KopfRow As DtSt.KOFKopfRow

    Friend Sub Proceed(ByVal WithRefresh As Boolean)
        ' Assumes KOFKopf holds at least one row; the header is always taken from index 0.
        KopfRow = MAIN.Data.KOFKopf(0)
        txtArtNr.Text = ""

        ' Without a refresh, the list keeps its earlier items and only the selection and input are
        ' reset.
        If WithRefresh Then
            lblAuf.Text = KopfRow.AuftragsNr
            RefreshSml()
        End If

        If smlPos.Items.Count > 0 Then
            smlPos.SelectedIndex = 0
        Else
            smlPos.SelectedIndex = -1
        End If

        EnableButtons()

        If Not MAIN.ActiveWindow Is Me Then MAIN.ActiveWindow = Me
        txtArtNr.Focus()
    End Sub

    ''' <summary>
    ''' Focus is sent straight back so that scans always land in the text box; list navigation
    ''' arrives through the KeyDown forwarding below.
    ''' </summary>
    Private Sub smlPos_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles smlPos.GotFocus
        txtArtNr.Focus()
    End Sub

    Private Sub txtArtNr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtArtNr.KeyDown
        MAIN.SelectPosition(e, smlPos)
    End Sub

    Private Sub smlPos_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles smlPos.SelectedIndexChanged
        EnableButtons()
        ' Keeps a valid selection whenever the list has items, for example after the index drops
        ' to -1.
        If smlPos.SelectedIndex < 0 OrElse smlPos.SelectedIndex >= smlPos.Items.Count Then
            If smlPos.Items.Count > 0 Then smlPos.SelectedIndex = 0
        End If
    End Sub

    Private Sub txtArtNr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtArtNr.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True

            ' Enter on an empty box with a valid selection acts like Next on the highlighted item.
            If txtArtNr.Text = "" AndAlso smlPos.SelectedIndex > -1 AndAlso smlPos.SelectedIndex < smlPos.Items.Count Then
                btnNextML_Click(Me, Nothing)

            Else
                Dim ArtNr As String = txtArtNr.Text
                Dim SN As String = Nothing
                ' When the parser returns Nothing, the raw text is used as the article number and
                ' SN stays Nothing.
                Dim x As Dictionary(Of String, String) = MAIN.ArtikelEtikettParser.ParseCode(txtArtNr.Text, True, ProcessId.KOF)
                If Not x Is Nothing Then
                    ArtNr = x.Item("ARTNR")
                    SN = x.Item("SN")
                End If
                ' Replaces the full scanned code with the parsed article number.
                txtArtNr.Text = ArtNr

                Dim PosRow As DtSt.KOFPosRow = LookupPos(ArtNr)

                If PosRow Is Nothing Then
                    DialogBox.Show(ML.GetTxt("Errors", "BS19ArtNotFound", ""), DialogBox.Styles.Err, ML.GetTxt("Errors", "Caption", ""), 0, Nothing)
                    MAIN.Logger.Log(LogType.Error, ProcessId.KOF, String.Format("{0} [ArtNr={1}]", ML.GetTxt("Errors", "BS19ArtNotFound", ""), ArtNr))
                    txtArtNr.SelectAll()
                    txtArtNr.Focus()
                    Exit Sub
                End If

                TakeRow(PosRow, SN)
            End If

        End If
    End Sub

    Private Sub btnBackML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackML.Click
        If EndOfList() Then
            MAIN.frmBS18.Proceed()
        End If
    End Sub

    Private Sub btnNextML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextML.Click
        ' Reached only when the list has a valid selection; each item carries its KOFPosRow in
        ' Tag.
        Dim PosRow As DtSt.KOFPosRow = CType(CType(smlPos.Items(smlPos.SelectedIndex), SmartListItemWithTag).Tag, DtSt.KOFPosRow)
        TakeRow(PosRow, Nothing)
    End Sub

    Private Sub TakeRow(ByVal Row As DtSt.KOFPosRow, ByVal SN As String)
        ' Rows not flagged "1" stop here with an error, and the input stays selected so it can be
        ' scanned again.
        If Row.SNPflicht <> "1" Then
            DialogBox.Show(ML.GetTxt("Errors", "BS19SN", ""), DialogBox.Styles.Err, ML.GetTxt("Errors", "Caption", ""), 0, Nothing)
            MAIN.Logger.Log(LogType.Error, ProcessId.KOF, String.Format("{0} [ArtNr={1}]", ML.GetTxt("Errors", "BS19SN", ""), Row.ArtikelNr))
            txtArtNr.SelectAll()
            txtArtNr.Focus()
            Exit Sub
        End If

        MAIN.frmBS20.Proceed(Row, SN)
    End Sub

    Private Sub EnableButtons()
        btnNextML.Enabled = smlPos.SelectedIndex > -1 AndAlso smlPos.SelectedIndex < smlPos.Items.Count
    End Sub

    Private Sub RefreshSml()
        smlPos.BeginUpdate()
        smlPos.Items.Clear()
        smlPos.Items.Sorted = False
        Dim smlItem As SmartListItemWithTag
        For Each Row As DtSt.KOFPosRow In MAIN.Data.KOFPos.Select()
            smlItem = New SmartListItemWithTag
            ' First line holds columns 14, 10 and 4 wide for article number, quantity without
            ' decimals, and unit.
            smlItem.Text = MAIN.PaddSpaces(New Integer() {14, 10, 4}, New String() {Row.ArtikelNr, MAIN.FormatDecimal(Row.SollMenge, True, "F0"), Row.BME}, New Boolean() {False, True, False})
            smlItem.Text += ControlChars.NewLine + MAIN.PaddSpaces(New Integer() {30}, New String() {MAIN.ReplaceAmpersand(Row.ArtikelBez1)}, Nothing)
            smlItem.Text += ControlChars.NewLine + MAIN.PaddSpaces(New Integer() {30}, New String() {MAIN.ReplaceAmpersand(Row.ArtikelBez2)}, Nothing)
            smlItem.Tag = Row
            smlPos.Items.Add(smlItem)
        Next
        smlPos.EndUpdate()
    End Sub

    Private Function LookupPos(ByVal ArtNr As String) As DtSt.KOFPosRow
        ' Single quotes are doubled to keep the filter valid, e.g. A'1 becomes 'A''1'; only the
        ' first match is returned.
        For Each Row As DtSt.KOFPosRow In MAIN.Data.KOFPos.Select("ArtikelNr='" & Replace(ArtNr, "'", "''") & "'")
            Return Row
        Next
        Return Nothing
    End Function

    Private Function EndOfList() As Boolean
        ' Trimmed so that surrounding whitespace does not stop the answer from matching ERROR.
        Dim ScriptAnswer As String = MAIN.Scripter.ExecuteScript("BS19_KOF_SET_END", KopfRow.RefIdKopf, True).Trim

        If ScriptAnswer = "ERROR" Then
            Return False
        Else
            ' AcceptChanges after Clear leaves both tables empty with no pending changes.
            MAIN.Data.KOFKopf.Clear()
            MAIN.Data.KOFPos.Clear()
            MAIN.Data.KOFKopf.AcceptChanges()
            MAIN.Data.KOFPos.AcceptChanges()
            Return True
        End If
    End Function
End Class
