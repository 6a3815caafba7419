' Drives a label-printing dialog for one position row. Proceed fills the article labels, the open
' quantity, the serial-number and label-count fields and a printer list, then makes this form the
' active window. Every edit or printer change re-runs EnableButtons, which gates the print button.
' Print passes the header and position references, both counts, the printer ID and a transaction
' GUID to a named script, and only on success returns control to frmBS3.
Option Explicit On 

Imports System.Data

Public Class frmBS3a

#Region "Declarations"

    ''' <summary>
    ''' Survives a failed Print so a retry sends the same GUID. Cleared after a successful print and
    ''' on each Proceed.
    ''' </summary>
    Private TransGuid As String
    Private PosRow As DtSt.ELPosRow
    Private KopfRow As DtSt.ELKopfRow
    ''' <summary>
    ''' Index of the printer used in the last successful print, so the next Proceed preselects it.
    ''' -1 means no selection.
    ''' </summary>
    Private iLastPrinter As Integer = -1
    Private bBookAfter As Boolean

#End Region

#Region "Form-Call"

    Friend Sub Proceed(ByVal PosRow As DtSt.ELPosRow, _
    Optional ByVal BookAfter As Boolean = False, _
    Optional ByVal AddedMenge As Decimal = 0)

        Dim dv As DataView
        Dim cOffMge As Decimal

        Me.PosRow = PosRow
        Me.KopfRow = MAIN.Data.ELKopf(0)
        Me.bBookAfter = BookAfter

        lblArtNr.Text = PosRow.ArtikelNr

        lblArtBez1.Text = MAIN.ReplaceAmpersand(PosRow.ArtikelBez1)
        lblArtBez2.Text = MAIN.ReplaceAmpersand(PosRow.ArtikelBez2)

        ' With BookAfter, AddedMenge counts as already booked. For example, IstMenge "3" with
        ' AddedMenge 2 computes the open quantity against 5.
        If BookAfter Then
            cOffMge = MAIN.GetOpenMenge(PosRow.SollMenge, _
                CStr(MAIN.GetMenge(PosRow.IstMenge) + AddedMenge))
        Else
            cOffMge = MAIN.GetOpenMenge(PosRow.SollMenge, PosRow.IstMenge)
        End If
        lblOffMge.Text = String.Format("{0} {1}", MAIN.FormatDecimal(cOffMge.ToString, True, "F0"), PosRow.BME)

        'Number of Serial Nos.
        txtAnzSN.Text = ""
        txtAnzSN.Enabled = True
        ' Labels are required but serial numbers are not, so the serial count is fixed at "0" and
        ' locked. EnableButtons still sees non-empty text.
        If (PosRow.EttPflicht = "1" AndAlso PosRow.SNPflicht = "0") Then
            txtAnzSN.Text = "0"
            txtAnzSN.Enabled = False
        End If

        'Number of Labels
        txtAnzEtt.Text = String.Format("{0:N0}", MAIN.GetMenge(PosRow.AnzEtt))

        'Fill Combo with Printers
        dv = New DataView(MAIN.Data.Values)
        dv.Sort = "Sort"
        ' The combo lists only printer rows in Sort order. Each row's ID becomes SelectedValue and
        ' is sent to the script.
        dv.RowFilter = "Key = 'Printer'"
        cboPrinter.DataSource = dv
        cboPrinter.DisplayMember = "Name"
        cboPrinter.ValueMember = "ID"
        ' On the first call this is -1, so no printer is selected and printing stays disabled. The
        ' restored index assumes the list order is unchanged.
        cboPrinter.SelectedIndex = iLastPrinter

        'Enable Buttons
        EnableButtons()

        'Transaction Guid
        TransGuid = ""

        'Active Window ?
        If MAIN.ActiveWindow IsNot Me Then
            MAIN.ActiveWindow = Me
        End If

        'Focus
        If txtAnzSN.Enabled Then
            txtAnzSN.Focus()
        Else
            txtAnzEtt.Focus()
        End If

    End Sub

#End Region

#Region "Form-Handlers"

    Private Sub txtAnzSN_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAnzSN.GotFocus
        txtAnzSN.SelectAll()
    End Sub

    Private Sub txtAnzSN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAnzSN.TextChanged
        EnableButtons()
    End Sub

    Private Sub txtAnzSN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAnzSN.KeyDown
        ' Down or Enter moves focus forward from the serial count to the label count, then to the
        ' printer list.
        If e.KeyCode = Keys.Down Then
            e.Handled = True
            txtAnzEtt.Focus()
        End If
    End Sub

    Private Sub txtAnzSN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAnzSN.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            e.Handled = True
            txtAnzEtt.Focus()
        End If
    End Sub

    Private Sub txtAnzEtt_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAnzEtt.GotFocus
        txtAnzEtt.SelectAll()
    End Sub

    Private Sub txtAnzEtt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAnzEtt.TextChanged
        EnableButtons()
    End Sub

    Private Sub txtAnzEtt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAnzEtt.KeyDown
        If e.KeyCode = Keys.Down Then
            e.Handled = True
            cboPrinter.Focus()
        End If
    End Sub

    Private Sub txtAnzEtt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAnzEtt.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            e.Handled = True
            cboPrinter.Focus()
        End If
    End Sub

    Private Sub cboPrinter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPrinter.SelectedIndexChanged
        EnableButtons()
    End Sub

    Private Sub btnBackML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackML.Click
        MAIN.frmBS3.ProceedFromPrinting(False, False)
    End Sub

    Private Sub btnPrintML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintML.Click
        ' Returns to frmBS3 only when the script succeeds, passing the BookAfter flag. Back always
        ' passes False, False.
        If Me.Print Then
            MAIN.frmBS3.ProceedFromPrinting(True, bBookAfter)
        End If
    End Sub

    Private Sub EnableButtons()
        ' The inputs are only checked for being non-empty, not for being numbers.
        btnPrintML.Enabled = (txtAnzEtt.Text <> "" _
        AndAlso txtAnzSN.Text <> "" _
        AndAlso cboPrinter.SelectedIndex <> -1)
    End Sub

#End Region

#Region "Functions"

	Private Function Print() As Boolean

		Dim Result As String
		Dim args() As String

		' A new GUID is made only when no earlier attempt is pending.
		If TransGuid = "" Then
			TransGuid = PocketGuid.StringGuid
		End If

		args = New String() { _
		KopfRow.RefIdKopf, _
		PosRow.RefIdPos, _
		txtAnzSN.Text, _
		txtAnzEtt.Text, _
		CStr(cboPrinter.SelectedValue), _
		TransGuid}

		Result = MAIN.Scripter.ExecuteScript("BS03a_EL_SET_PRINT", args, "|", True)

		' Only the exact result "ERROR" counts as failure. Any other string is success.
		If Result = "ERROR" Then

			Return False

		Else

			TransGuid = ""
			' Remembering the printer only after success keeps a failed choice from being
			' preselected next time.
			iLastPrinter = cboPrinter.SelectedIndex
			Return True

		End If

	End Function

#End Region

End Class
