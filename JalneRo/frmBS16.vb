' Shows the positions in MAIN.Data.KOPos, sorted by Lagerplatz, and lets the user choose one by
' scanning or typing an article number or by selecting it in the list. Either way the chosen row
' is handed to frmBS17. A checkbox switches the list between all positions and unfinished ones
' only. UpdateFilterString must run before RefreshSml, because the filter it sets is the only
' state the two share. Exit and Pause send the RefIdKopf values of all KOKopf rows to a script.
' When the script succeeds, both tables are cleared and control returns to frmBS15.
Imports OpenNETCF.Windows.Forms
Imports DalleTro.Windows.Forms
Imports System.Windows.Forms
Public Class frmBS16

    ''' <summary>
    ''' Row filter passed to KOPos.Select. An empty string selects every row; otherwise only rows
    ''' with Finished='0' are selected.
    ''' </summary>
    Private sFilterString As String = ""

    ''' <summary>
    ''' Entry point from other forms. With WithRefresh False the list is left as it is, but the text
    ''' box, the selection and the buttons are still reset.
    ''' </summary>
    Friend Sub Proceed(ByVal WithRefresh As Boolean)
        txtArtNr.Text = "" 'clear ArtNr-box
        If WithRefresh Then
            UpdateFilterString()
            RefreshSml()
        End If
        ' Selects the first item, or none on an empty list, so that EnableButtons sees a
        ' consistent selection.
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

    Private Sub cbxErlML_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxErlML.CheckStateChanged
        UpdateFilterString()
        RefreshSml()
    End Sub

    ''' <summary>
    ''' Sends focus straight back so that scanner and keyboard input always go to txtArtNr.
    ''' </summary>
    Private Sub smlPos_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smlPos.GotFocus
        txtArtNr.Focus()
    End Sub

    Private Sub txtArtNr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtArtNr.KeyDown
        MAIN.SelectPosition(e, smlPos)
    End Sub

    Private Sub smlPos_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles smlPos.SelectedIndexChanged
        EnableButtons()
        If smlPos.SelectedIndex < 0 OrElse smlPos.SelectedIndex >= smlPos.Items.Count Then
            If smlPos.Items.Count > 0 Then smlPos.SelectedIndex = 0
        End If
    End Sub

    Private Sub txtArtNr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtArtNr.KeyPress
        ' Only the Return key is handled here, and marking it Handled stops it from being
        ' processed further.
        If e.KeyChar = ChrW(Keys.Return) Then
            e.Handled = True
            'if the ArtNr-box is empty ... call the u_next function
            If txtArtNr.Text = "" AndAlso smlPos.SelectedIndex > -1 AndAlso smlPos.SelectedIndex < smlPos.Items.Count Then
                btnNextML_Click(Me, Nothing)
                Return
            End If
            'lookup position by Artikelnummer
            Dim ArtNr As String = txtArtNr.Text
            ' If the input parses as a label code, its "ARTNR" entry replaces the raw text;
            ' otherwise the raw text is used as the article number.
            Dim SSCCId As Dictionary(Of String, String) = MAIN.ArtikelEtikettParser.ParseCode(txtArtNr.Text, True, ProcessId.KO)
            If SSCCId IsNot Nothing Then
                ArtNr = SSCCId("ARTNR")
            End If
            txtArtNr.Text = ArtNr
            ' No match and more than one match both show an error, log it and reselect the text;
            ' only exactly one row moves on to frmBS17.
            Dim posrow As DtSt.KOPosRow() = LookupPos(ArtNr)
            If posrow.Length = 0 Then 'not in list
                DialogBox.Show(ML.GetTxt("Errors", "BS16ArtNotFound", ""), DialogBox.Styles.Err, ML.GetTxt("Errors", "Caption", ""), 0, Nothing)
                MAIN.Logger.Log(LogType.Error, ProcessId.KO, _
                               String.Format("{0} [ArtNr={1}]", ML.GetTxt("Errors", "BS16ArtNotFound", ""), ArtNr))
                txtArtNr.SelectAll()
                txtArtNr.Focus()
                Return
            ElseIf posrow.Length > 1 Then
                DialogBox.Show(ML.GetTxt("Errors", "BS16Ambigous", ""), DialogBox.Styles.Err, ML.GetTxt("Errors", "Caption", ""), 0, Nothing)
                MAIN.Logger.Log(LogType.Error, ProcessId.KO, _
                               String.Format("{0} [ArtNr={1}]", ML.GetTxt("Errors", "BS16Ambigous", ""), ArtNr))
                txtArtNr.SelectAll()
                txtArtNr.Focus()
                Return
            End If
            MAIN.frmBS17.Proceed(posrow(0))
        End If
    End Sub

    ''' <summary>
    ''' If no row has a nonzero actual quantity, the form returns at once. Otherwise, when
    ''' unfinished positions remain, a confirmation is shown and answer 1 keeps the user here. The
    ''' form is left only if EndOfList succeeds.
    ''' </summary>
    Private Sub btnExitML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExitML.Click
        'if something is already done -> ask if sure to finish
        If SomethingDone() Then

            'if not all positions are finished -> ask for abort
            If Not AreAllPositionsFinished() Then
                If MAIN.ShowStandardMessageBox("frmBS16a", 1, New String() {}) = 1 Then
                    txtArtNr.SelectAll()
                    txtArtNr.Focus()
                    Return
                End If
            End If

            'check if end of list (that forces PPC to be enabled)
            If EndOfList() Then
                MAIN.frmBS15.Proceed()
            End If
        Else
            MAIN.frmBS15.Proceed()
        End If
    End Sub

    Private Sub btnPauseML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPauseML.Click
        If Pause() Then
            MAIN.frmBS15.Proceed()
        End If
    End Sub

    Private Sub btnNextML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextML.Click
        ' Assumes a valid selection, which the enabled state of the button and the Return-key
        ' check both ensure.
        Dim posrow As DtSt.KOPosRow = DirectCast(DirectCast(smlPos.Items(smlPos.SelectedIndex), SmartListItemWithTag).Tag, DtSt.KOPosRow)
        MAIN.frmBS17.Proceed(posrow)
    End Sub

#Region "Private Methods"

    Private Sub UpdateFilterString()
        If cbxErlML.Checked Then
            sFilterString = ""
        Else
            sFilterString = "Finished='0'" 'only positions not finished
        End If
    End Sub

    Private Function AreAllPositionsFinished() As Boolean
        ' An empty KOPos table also counts as all finished.
        Return (MAIN.Data.KOPos.Select("Finished='0'").Length = 0) 'True: all positions finished
    End Function

    ''' <summary>
    ''' Returns True at the first row whose quantity, converted by MAIN.GetMenge, is nonzero; an
    ''' empty table gives False.
    ''' </summary>
    Private Function SomethingDone() As Boolean
        Dim dIst As Decimal
        For i As Integer = 0 To MAIN.Data.KOPos.Count - 1
            Dim KOPosRow As DtSt.KOPosRow = MAIN.Data.KOPos.Item(i)
            dIst = MAIN.GetMenge(KOPosRow.IstMenge)
            If dIst <> 0 Then Return True
        Next
        Return False
    End Function

    Private Sub EnableButtons()
        btnNextML.Enabled = (smlPos.SelectedIndex > -1 AndAlso smlPos.SelectedIndex < smlPos.Items.Count)
    End Sub

    Private Sub RefreshSml()
        smlPos.BeginUpdate()

        smlPos.Items.Clear()
        ' Sorting is turned off so that the list keeps the Lagerplatz order returned by Select.
        smlPos.Items.Sorted = False

        Dim slp As SmartListItemWithTag
        For Each KOPosRow As DtSt.KOPosRow In MAIN.Data.KOPos.Select(sFilterString, "Lagerplatz")
            slp = New SmartListItemWithTag
            Dim sToDo As String
            Try
                ' Shows the open quantity with no decimals; if this fails, "---" is shown instead
                ' of dropping the row.
                sToDo = MAIN.FormatDecimal(MAIN.GetOpenMenge(KOPosRow.SollMenge, KOPosRow.IstMenge).ToString, True, "F0")
            Catch ex As Exception
                sToDo = "---"
            End Try
            ' First text line: Lagerplatz, ArtikelNr, open quantity and BME in widths 8, 10, 5 and
            ' 4, with the flag set only for the quantity column.
            slp.Text = MAIN.PaddSpaces({8, 10, 5, 4}, _
                                       {KOPosRow.Lagerplatz, KOPosRow.ArtikelNr, sToDo, KOPosRow.BME}, _
                                       {False, False, True, False})

            ' Two more lines, each 30 wide, show the descriptions after MAIN.ReplaceAmpersand.
            slp.Text += vbCrLf + MAIN.PaddSpaces({30}, {MAIN.ReplaceAmpersand(KOPosRow.ArtikelBez1)}, Nothing)
            slp.Text += vbCrLf + MAIN.PaddSpaces({30}, {MAIN.ReplaceAmpersand(KOPosRow.ArtikelBez2)}, Nothing)

            ' The row is kept in Tag so that btnNextML_Click can pass it on without a second
            ' lookup.
            slp.Tag = KOPosRow
            smlPos.Items.Add(slp)
        Next

        smlPos.EndUpdate()
    End Sub

    Private Function LookupPos(ByVal ArtNr As String) As DtSt.KOPosRow()
        ' Single quotes are doubled so the filter literal stays valid; for example 12'A becomes
        ' '12''A'.
        Dim foundrows As DtSt.KOPosRow() = DirectCast(MAIN.Data.KOPos.Select("ArtikelNr='" & Replace(ArtNr, "'", "''") & "'"), DtSt.KOPosRow())
        Return foundrows
    End Function

    Private Function EndOfList() As Boolean
        'Persist to Database
        Dim sSQL As New Text.StringBuilder
        ' Joins the RefIdKopf values with ";", so ids 10 and 11 give "10;11" once the trailing
        ' separator is removed.
        For Each KOKopfRow As DtSt.KOKopfRow In MAIN.Data.KOKopf
            sSQL.Append(KOKopfRow.RefIdKopf)
            sSQL.Append(";")
        Next
        sSQL.Remove(sSQL.Length - 1, 1)

        ' Only the trimmed reply "ERROR" counts as failure; any other reply is taken as success.
        Dim ErrorCount As String = MAIN.Scripter.ExecuteScript("BS16_KO_SET_END", sSQL.ToString, True).Trim

        If ErrorCount = "ERROR" Then
            Return False
        Else
            'if succeded (errorcount=0): delete all KO-Datasets from memory
            MAIN.Data.KOKopf.Clear()
            MAIN.Data.KOPos.Clear()
            MAIN.Data.KOKopf.AcceptChanges()
            MAIN.Data.KOPos.AcceptChanges()
            Return True
        End If

    End Function

    ''' <summary>
    ''' Same flow as EndOfList, but it runs the pause script.
    ''' </summary>
    Private Function Pause() As Boolean
        'Persist to Database
        Dim sSQL As New Text.StringBuilder
        For Each KOKopfRow As DtSt.KOKopfRow In MAIN.Data.KOKopf
            sSQL.Append(KOKopfRow.RefIdKopf)
            sSQL.Append(";")
        Next
        sSQL.Remove(sSQL.Length - 1, 1)

        Dim ErrorCount As String = MAIN.Scripter.ExecuteScript("BS16_KO_SET_PAUSE", sSQL.ToString, True).Trim

        If ErrorCount = "ERROR" Then
            Return False
        Else
            'if succeded (errorcount=0): delete all KO-Datasets from memory
            MAIN.Data.KOKopf.Clear()
            MAIN.Data.KOPos.Clear()
            MAIN.Data.KOKopf.AcceptChanges()
            MAIN.Data.KOPos.AcceptChanges()
            Return True
        End If

    End Function

#End Region

End Class
