' Shows the positions of the current header as a list and lets the user scan or type an article
' number to open a matching position in frmBS3. The form can also end or cancel the whole list
' through scripts, and afterwards it returns to frmBS1. Proceed stores the first ELKopf row in
' KopfRow, and the end and cancel scripts later use its RefIdKopf. sFilterString is set from the
' checkbox and decides whether RefreshSml lists every position or only unfinished ones. Each list
' item carries its ELPosRow in Tag, so the Next button can hand that row straight to frmBS3.
Option Strict Off
Option Explicit On

Imports DalleTro.Data
Imports OpenNETCF.Windows.Forms
Imports DalleTro.Configuration

Partial Public Class frmBS2
	Inherits System.Windows.Forms.Form
	
	Private KopfRow As DtSt.ELKopfRow
	Private sFilterString As String = ""

	''' <summary>
	''' With WithRefresh False the header labels and the list are left as they were, and only the
	''' input is cleared, the selection reset and focus restored.
	''' </summary>
	Friend Sub Proceed(ByVal WithRefresh As Boolean)
		KopfRow = MAIN.Data.ELKopf(0)

        txtArtNr.Text = ""

        If WithRefresh Then
            lblBeNr.Text = KopfRow.BestellNr
            lblLief.Text = KopfRow.LieferantNr
            lblLiefName.Text = MAIN.ReplaceAmpersand(KopfRow.LieferantName)

            UpdateFilterString()
            RefreshSml()
        End If


        ' Selects the first item, or sets -1 on an empty list so that EnableButtons disables Next.
        If smlPos.Items.Count > 0 Then
            smlPos.SelectedIndex = 0
        Else
            smlPos.SelectedIndex = -1
        End If
        
		EnableButtons()

        If MAIN.ActiveWindow IsNot Me Then MAIN.ActiveWindow = Me
        txtArtNr.Focus()
    End Sub

    Private Sub cbxErlML_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxErlML.CheckStateChanged
        UpdateFilterString()
        RefreshSml()
    End Sub

	''' <summary>
	''' Sends focus back to the text box, so scanner input never lands in the list.
	''' </summary>
	Private Sub smlPos_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles smlPos.GotFocus
		txtArtNr.Focus()
    End Sub

    Private Sub txtArtNr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtArtNr.KeyDown
        MAIN.SelectPosition(e, smlPos)
    End Sub

    Private Sub smlPos_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles smlPos.SelectedIndexChanged
        EnableButtons()
        ' Keeps a valid selection by falling back to the first item whenever the index leaves the
        ' range of a non-empty list.
        If smlPos.SelectedIndex < 0 OrElse smlPos.SelectedIndex >= smlPos.Items.Count Then
            If smlPos.Items.Count > 0 Then smlPos.SelectedIndex = 0
        End If
    End Sub

    Private Sub txtArtNr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtArtNr.KeyPress
		Dim ArtNr As String
		Dim Position As DtSt.ELPosRow
        Dim dictEANCODE As Dictionary(Of String, String)

		' Pressing Enter with an empty box and a valid selection opens the selected position, the
		' same as the Next button.
		If e.KeyChar = Chr(Keys.Enter) Then
			e.Handled = True

            '18.07.2008 START
            If txtArtNr.Text = "" AndAlso smlPos.SelectedIndex > -1 AndAlso smlPos.SelectedIndex < smlPos.Items.Count Then btnNextML_Click(Me, Nothing) : Exit Sub
            '18.07.2008 ENDE

            ArtNr = txtArtNr.Text

            ' When the parser recognizes a label code, it returns a dictionary and its "ARTNR"
            ' entry replaces the raw input. Otherwise the typed text is used as it is.
            dictEANCODE = MAIN.ArtikelEtikettParser.ParseCode(txtArtNr.Text, True, ProcessId.EL)

            If Not dictEANCODE Is Nothing Then
                ArtNr = dictEANCODE("ARTNR")
            End If

            txtArtNr.Text = ArtNr

            ' A failed lookup shows an error, logs the article number and selects the text so the
            ' next scan overwrites it.
            Position = LookupPos(ArtNr)

			If Position Is Nothing Then
				DalleTro.Windows.Forms.DialogBox.Show(ML.GetTxt("Errors", "BS2ArtNotFound", ""), DalleTro.Windows.Forms.DialogBox.Styles.Err, ML.GetTxt("Errors", "Caption", ""), 0, Nothing)
                MAIN.Logger.Log(LogType.Error, ProcessId.EL, String.Format("{0} [ArtNr={1}]", ML.GetTxt("Errors", "BS2ArtNotFound", ""), ArtNr))
				txtArtNr.SelectAll()
				txtArtNr.Focus()
				Exit Sub
			End If

            MAIN.frmBS3.Proceed(Position)
		End If
    End Sub

    Private Sub btnExitML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExitML.Click

        ' Ending counts only when some position has a non-zero IstMenge. Otherwise the list is
        ' cancelled.
        If SomethingDone() Then

            If Not AreAllPositionsFinished() Then
                ' If some positions are still unfinished and the user answers OK to the prompt,
                ' the form stays open.
                If MAIN.ShowStandardMessageBox("frmBS2a", 1, New String() {}) = DialogResult.OK Then txtArtNr.SelectAll() : txtArtNr.Focus() : Exit Sub

            End If
            If EndOfList() Then
                MAIN.frmBS1.Proceed()
            End If

        Else

            If CancelList() Then
                MAIN.frmBS1.Proceed()
            End If
        End If
    End Sub

    Private Sub btnNextML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextML.Click
        Dim objPos As DtSt.ELPosRow
        ' Requires a valid selection, which EnableButtons enforces by disabling the button.
        objPos = DirectCast(DirectCast(smlPos.Items(smlPos.SelectedIndex), SmartListItemWithTag).Tag, DtSt.ELPosRow)
        MAIN.frmBS3.Proceed(objPos)
    End Sub

    Private Sub UpdateFilterString()

        ' Checked means no filter, so finished rows are listed too.
        If cbxErlML.Checked Then
            sFilterString = ""
        Else
            sFilterString = "Finished='0'"
        End If
    End Sub

    Private Function AreAllPositionsFinished() As Boolean

        ' True when no position has Finished equal to '0'.
        Return MAIN.Data.ELPos.Select("Finished='0'").Length = 0

    End Function

    Private Function SomethingDone() As Boolean
        Dim i As Integer
        Dim Position As DtSt.ELPosRow
        Dim Menge As Decimal

        For i = 0 To MAIN.Data.ELPos.Count - 1
            Position = MAIN.Data.ELPos(i)
            ' Stops at the first row whose quantity from GetMenge is non-zero.
            Menge = MAIN.GetMenge(Position.IstMenge)

            If Menge <> 0 Then
                Return True
            End If
        Next

        Return False

    End Function

    Private Sub EnableButtons()
        btnNextML.Enabled = (smlPos.SelectedIndex > -1 AndAlso _
                        smlPos.SelectedIndex < smlPos.Items.Count)
    End Sub

    Private Sub RefreshSml()
        Dim item As SmartListItemWithTag, row As DtSt.ELPosRow, sMenge As String, ex As Exception
        smlPos.BeginUpdate()
        smlPos.Items.Clear()
        smlPos.Items.Sorted = False
        For Each row In MAIN.Data.ELPos.Select(sFilterString)
            item = New SmartListItemWithTag
            Try
                ' If computing or formatting the open quantity throws, the row still appears, with
                ' "---" as its quantity.
                sMenge = MAIN.FormatDecimal(MAIN.GetOpenMenge(row.SollMenge, row.IstMenge).ToString, True, "F0")
            Catch ex
                sMenge = "---"
            End Try
            ' Builds three lines per item. The first holds the article number, quantity and BME in
            ' columns 14, 10 and 4 wide, with only the quantity column flagged True. The next two
            ' lines hold the two descriptions.
            item.Text = CStr(MAIN.PaddSpaces(New Integer() {14, 10, 4}, New String() {row.ArtikelNr, sMenge, row.BME}, New Boolean() {False, True, False}))
            item.Text += (vbNewLine + MAIN.PaddSpaces(New Integer() {30}, New String() {MAIN.ReplaceAmpersand(row.ArtikelBez1)}, Nothing))
            item.Text += (vbNewLine + MAIN.PaddSpaces(New Integer() {30}, New String() {MAIN.ReplaceAmpersand(row.ArtikelBez2)}, Nothing))
            item.Tag = row
            smlPos.Items.Add(item)
        Next
        smlPos.EndUpdate()
    End Sub

    Private Function LookupPos(ByVal ArtNr As String) As DtSt.ELPosRow
        Dim row As DtSt.ELPosRow
        ' Single quotes are doubled so the article number stays a literal inside the DataTable
        ' filter expression. An ArtikelNr match is tried before LiefArtikelNr, and the first row
        ' found wins.
        For Each row In MAIN.Data.ELPos.Select("ArtikelNr='" & Replace(ArtNr, "'", "''") & "'")
            Return row
        Next
        For Each row In MAIN.Data.ELPos.Select("LiefArtikelNr='" & Replace(ArtNr, "'", "''") & "'")
            Return row
        Next
        Return Nothing
    End Function

    Private Function CancelList() As Boolean
        Dim sResult As String = MAIN.Scripter.ExecuteScript("BS02_EL_SET_CANCEL", KopfRow.RefIdKopf, True)

        sResult = sResult.Trim()

        ' A trimmed result of "ERROR" leaves the data untouched and keeps the form open. Any other
        ' result counts as success.
        If sResult = "ERROR" Then
            Return False
        Else
            ' Clearing both tables and then calling AcceptChanges leaves them empty with no
            ' pending changes.
            MAIN.Data.ELKopf.Clear()
            MAIN.Data.ELPos.Clear()
            MAIN.Data.ELKopf.AcceptChanges()
            MAIN.Data.ELPos.AcceptChanges()
            Return True
        End If
    End Function

    Private Function EndOfList() As Boolean
        Dim sResult As String = MAIN.Scripter.ExecuteScript("BS02_EL_SET_END", KopfRow.RefIdKopf, True)

        sResult = sResult.Trim()

        ' This follows the same result rule as CancelList. The only difference is that the end
        ' script runs instead of the cancel script.
        If sResult = "ERROR" Then
            Return False
        Else
            MAIN.Data.ELKopf.Clear()
            MAIN.Data.ELPos.Clear()
            MAIN.Data.ELKopf.AcceptChanges()
            MAIN.Data.ELPos.AcceptChanges()
            Return True
        End If
    End Function
End Class
