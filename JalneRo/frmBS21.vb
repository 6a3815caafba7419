' Lets the user pick a second KOF position, other than the one being configured, by scanning or
' typing an article number or by choosing it from a list, and passes it on to frmBS22. Proceed
' must run first, because it sets KopfRow, PosRow and Sn, which the lookup, list and hand-off all
' read. The exit button serializes the KOFBom and KOFDef tables to CSV and sends them through the
' BS21_KOF_SET_POS script. Only on success does it return to frmBS19. TransGuid is shared by Save
' and TakeRow.
Imports DalleTro.Data
Imports DalleTro.Windows.Forms
Imports System.Data
Imports JalneRo.DtSt
Imports OpenNETCF.Windows.Forms

Public Class frmBS21

    Private KopfRow As KOFKopfRow
    Private PosRow As KOFPosRow
    Private Sn As String
    ''' <summary>
    ''' An empty string means no transaction is pending. Save creates an id and keeps it after a
    ''' failed attempt, so a retry sends the same id.
    ''' </summary>
    Private TransGuid As String

    Friend Sub Proceed(ByVal PosRow As KOFPosRow, ByVal Sn As String, ByVal WithRefresh As Boolean)

        ' Takes the first header row, so KOFKopf must hold at least one row when Proceed is
        ' called.
        Me.KopfRow = MAIN.Data.KOFKopf(0)
        Me.PosRow = PosRow
        Me.Sn = Sn
        Me.TransGuid = ""

        txtArtNr.Text = ""

        ' Without a refresh, the labels and list keep their earlier contents; only the text box is
        ' cleared and the selection reset.
        If WithRefresh Then
            lblAuf.Text = KopfRow.AuftragsNr
            lblArtNr.Text = PosRow.ArtikelNr
            lblSn.Text = Sn
            RefreshSml()
        End If

        If smlPos.Items.Count > 0 Then
            smlPos.SelectedIndex = 0
        Else
            smlPos.SelectedIndex = -1
        End If

        EnableButtons()

        If Not MAIN.ActiveWindow Is Me Then
            MAIN.ActiveWindow = Me
        End If
        txtArtNr.Focus()

    End Sub

    ''' <summary>
    ''' Redirecting focus keeps scanner input landing in the text box.
    ''' </summary>
    Private Sub smlPos_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles smlPos.GotFocus
        txtArtNr.Focus()
    End Sub

    Private Sub txtArtNr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtArtNr.KeyDown
        MAIN.SelectPosition(e, smlPos)
    End Sub

    Private Sub smlPos_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles smlPos.SelectedIndexChanged
        EnableButtons()

        If smlPos.SelectedIndex < 0 OrElse _
           smlPos.SelectedIndex >= smlPos.Items.Count Then
            'It is possible that, inside smlPos.SelectedIndexChanged, smlPos.SelectedIndex is set
            'to a nonexistent item and smlPos.SelectedIndexChanged is then called again (recursively),
            'e.g. if some debug message boxes appear. To prevent that from happening, we have to set
            'smlPos.SelectedIndex here, too
            If smlPos.Items.Count > 0 Then
                smlPos.SelectedIndex = 0
            End If
        End If
    End Sub

    Private Sub txtArtNr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtArtNr.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True

            ' Pressing Enter on an empty box with a valid selection acts like the Next button; any
            ' other input is treated as a code to look up.
            If txtArtNr.Text = "" AndAlso smlPos.SelectedIndex > -1 AndAlso smlPos.SelectedIndex < smlPos.Items.Count Then
                btnNextML_Click(Me, Nothing)
            Else
                Dim Parsed As Dictionary(Of String, String)
                Dim Serial As String = Nothing
                Dim ArtNr As String = txtArtNr.Text

                ' A recognised label gives a dictionary with ARTNR and SN. Otherwise Nothing is
                ' returned, the raw text is used as the article number, and Serial stays Nothing.
                Parsed = MAIN.ArtikelEtikettParser.ParseCode(txtArtNr.Text, True, ProcessId.KOF)
                If Not Parsed Is Nothing Then
                    ArtNr = Parsed("ARTNR")
                    Serial = Parsed("SN")
                End If

                txtArtNr.Text = ArtNr

                ' Nach Pos suchen
                '--------------------------------------------------------------------------------------------
                Dim PosRow As KOFPosRow = LookupPos(ArtNr)

                If PosRow Is Nothing Then
                    DialogBox.Show(ML.GetTxt("Errors", "BS21ArtNotFound", ""), DialogBox.Styles.Err, ML.GetTxt("Errors", "Caption", ""), 0, Nothing)
                    MAIN.Logger.Log(LogType.Error, ProcessId.KOF, String.Format("{0} [ArtNr={1}]", ML.GetTxt("Errors", "BS21ArtNotFound", ""), ArtNr))

                    txtArtNr.SelectAll()
                    txtArtNr.Focus()
                Else
                    TakeRow(PosRow, Serial)
                End If
            End If

        End If
    End Sub

    Private Sub btnExitML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExitML.Click
        If Save() Then
            MAIN.frmBS19.Proceed(True)
        End If
    End Sub

    Private Sub btnNextML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNextML.Click
        ' The Tag of each list item holds its row. This relies on the button being enabled only
        ' while the selection index is valid.
        Dim Row As KOFPosRow = CType(CType(smlPos.Items(smlPos.SelectedIndex), SmartListItemWithTag).Tag, KOFPosRow)
        TakeRow(Row, Nothing)
    End Sub

    Private Sub TakeRow(ByVal Row As KOFPosRow, ByVal SNKomp As String)
        ' Only rows whose SNPflicht is "1" are accepted. Any other row is reported and logged, and
        ' the user stays on this form.
        If Row.SNPflicht <> "1" Then
            DialogBox.Show(ML.GetTxt("Errors", "BS21SN", ""), DialogBox.Styles.Err, ML.GetTxt("Errors", "Caption", ""), 0, Nothing)
            MAIN.Logger.Log(LogType.Error, ProcessId.KOF, String.Format("{0} [ArtNr={1}]", ML.GetTxt("Errors", "BS21SN", ""), Row.ArtikelNr))

            txtArtNr.SelectAll()
            txtArtNr.Focus()
        Else
            MAIN.frmBS22.Proceed(Me.PosRow, Row, Me.Sn, SNKomp)
            ' After the hand-off any pending transaction id is dropped, so the next Save starts a
            ' new one.
            Me.TransGuid = ""
        End If
    End Sub

    Private Sub EnableButtons()
        btnNextML.Enabled = (smlPos.SelectedIndex > -1 AndAlso smlPos.SelectedIndex < smlPos.Items.Count)
    End Sub

    Private Sub RefreshSml()

        Dim Row As KOFPosRow
        Dim Item As SmartListItemWithTag

        smlPos.BeginUpdate()
        smlPos.Items.Clear()
        smlPos.Items.Sorted = False

        For Each Row In MAIN.Data.KOFPos.Select()
            Item = New SmartListItemWithTag()

            ' The position being configured is left out; the item built for it is simply not
            ' added.
            If Row Is PosRow Then
                '
                ' Unterdr. die zu konfig. AGR
                '
            Else
                ' Each item is three lines: article number, quantity without decimals and unit at
                ' widths 14, 10 and 4, then both descriptions at width 30.
                Item.Text = PaddSpaces( _
                    New Integer() {14, 10, 4}, _
                    New String() { _
                        Row.ArtikelNr, _
                        MAIN.FormatDecimal(Row.SollMenge, True, "F0"), _
                        Row.BME _
                    }, _
                    New Boolean() {False, True, False} _
                )
                Item.Text += ControlChars.NewLine + PaddSpaces( _
                    New Integer() {30}, _
                    New String() {ReplaceAmpersand(Row.ArtikelBez1)}, _
                    Nothing _
                )
                Item.Text += ControlChars.NewLine + PaddSpaces( _
                    New Integer() {30}, _
                    New String() {ReplaceAmpersand(Row.ArtikelBez2)}, _
                    Nothing _
                )
                Item.Tag = Row
                smlPos.Items.Add(Item)
            End If
        Next

        smlPos.EndUpdate()
    End Sub

    Private Function LookupPos(ByVal ArtNr As String) As KOFPosRow
        Dim Row As KOFPosRow

        ' Single quotes are doubled so the number stays a literal in the filter; O'X becomes
        ' 'O''X'. The first match that is not PosRow is returned.
        For Each Row In MAIN.Data.KOFPos.Select("ArtikelNr='" & Replace(ArtNr, "'", "''") & "'")
            If Not Row Is Me.PosRow Then
                Return Row
            End If
        Next Row

        Return Nothing
    End Function

    Private Function Save() As Boolean

        If Me.TransGuid = "" Then
            Me.TransGuid = PocketGuid.StringGuid()
        End If

        ' The adapter's line-ending setting is saved, forced off for the two CSV payloads, then
        ' restored so other users of the adapter are unaffected.
        Dim ToWindowsEndOfLine As Boolean = MAIN.CsvAdapter.WindowsEndOfLine
        Dim Bom As String
        Dim Def As String
        Dim Result As String

        MAIN.CsvAdapter.WindowsEndOfLine = False
        Bom = MAIN.CsvAdapter.TableToCSV(MAIN.Data.KOFBom)
        Def = MAIN.CsvAdapter.TableToCSV(MAIN.Data.KOFDef)
        MAIN.CsvAdapter.WindowsEndOfLine = ToWindowsEndOfLine

        ' The four arguments are joined with "|". Only a trimmed reply of exactly "ERROR" counts
        ' as failure; any other reply is taken as success.
        Result = MAIN.Scripter.ExecuteScript("BS21_KOF_SET_POS", New System.String() {MAIN.Data.KOFKopf(0).RefIdKopf, Bom, Def, Me.TransGuid}, "|", True).Trim
        If Result = "ERROR" Then
            ' TransGuid is kept so a retry reuses the same id.
            Save = False
        Else
            Me.TransGuid = ""

            ' Clear followed by AcceptChanges leaves both tables empty with no pending row
            ' changes.
            MAIN.Data.KOFBom.Clear()
            MAIN.Data.KOFDef.Clear()
            MAIN.Data.KOFBom.AcceptChanges()
            MAIN.Data.KOFDef.AcceptChanges()

            Save = True
        End If

    End Function
End Class
