''' <summary>
''' Orders serial-number labels for one position and then returns to frmBS11. Proceed fills the
''' position labels and the printer list, reselecting the printer of the last successful print. The
''' print button is enabled only while both counts are filled and a printer is chosen. Print sends
''' the header and position ids, the two counts, the printer ID and a TransGuid to a script. After
''' "ERROR" the screen stays open and the TransGuid is kept, so a retry reuses it.
''' </summary>
Public Class frmBS11a
    Private TransGuid As String
    Private PosRow As DtSt.REPPosRow
    Private KopfRow As DtSt.REPKopfRow
    ''' <summary>
    ''' Index of the printer used in the last successful print. It starts at -1, which leaves the
    ''' list without a selection.
    ''' </summary>
    Private iLastPrinter As Integer = -1

#Region "Create"
    Friend Sub Proceed(ByVal PosRow As DtSt.REPPosRow)
        Dim dv As DataView

        Me.PosRow = PosRow
        ' The header is the first row of REPKopf, so that table must hold a row when this is
        ' called.
        KopfRow = MAIN.Data.REPKopf(0)

        lblArtNr.Text = PosRow.ArtikelNr
        lblArtBez1.Text = MAIN.ReplaceAmpersand(PosRow.ArtikelBez1)
        lblArtBez2.Text = MAIN.ReplaceAmpersand(PosRow.ArtikelBez2)
        lblOffMge.Text = String.Format("{0} {1}", MAIN.FormatDecimal(MAIN.GetOpenMenge(PosRow.SollMenge, PosRow.IstMenge).ToString, True, "F0"), PosRow.BME)

        ' Number of serials to print is typed; the number of labels per serial comes from the
        ' position.
        txtAnzSN.Text = ""
        ' N0 shows the label count without decimals and with the current culture's group
        ' separators.
        txtAnzEtt.Text = String.Format("{0:N0}", MAIN.GetMenge(PosRow.AnzEtt))

        dv = New DataView(MAIN.Data.Values)
        dv.Sort = "Sort"
        ' Keeps only the Values rows whose Key is 'Printer', ordered by their Sort column; ID is
        ' the value sent to the print script.
        dv.RowFilter = "Key = 'Printer'"

        cboPrinter.DataSource = dv
        cboPrinter.DisplayMember = "Name"
        cboPrinter.ValueMember = "ID"
        cboPrinter.SelectedIndex = iLastPrinter

        ' EnableButtons is called here as well, because setting SelectedIndex to an unchanged
        ' value raises no SelectedIndexChanged.
        EnableButtons()


        ' Each visit starts without a TransGuid, so a new print job gets a new id.
        TransGuid = ""
        If MAIN.ActiveWindow IsNot Me Then MAIN.ActiveWindow = Me
        txtAnzSN.Focus()
    End Sub
#End Region

#Region "EditFields"

    Private Sub txtAnzSN_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAnzSN.GotFocus
        txtAnzSN.SelectAll()
    End Sub

    Private Sub txtAnzSN_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAnzSN.TextChanged
        EnableButtons()
    End Sub

    Private Sub txtAnzSN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAnzSN.KeyDown
        ' Down arrow and Enter both move to the next field, in the order serial count, labels per
        ' serial, printer.
        If e.KeyCode = Keys.Down Then
            e.Handled = True
            txtAnzEtt.Focus()
        End If
    End Sub

    Private Sub txtAnzSN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAnzSN.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            txtAnzEtt.Focus()
        End If
    End Sub

    Private Sub txtAnzEtt_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAnzEtt.GotFocus
        txtAnzEtt.SelectAll()
    End Sub

    Private Sub txtAnzEtt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAnzEtt.TextChanged
        EnableButtons()
    End Sub

    Private Sub txtAnzEtt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAnzEtt.KeyDown
        If e.KeyCode = Keys.Down Then
            e.Handled = True
            cboPrinter.Focus()
        End If
    End Sub

    Private Sub txtAnzEtt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAnzEtt.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            cboPrinter.Focus()
        End If
    End Sub

    Private Sub cboPrinter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPrinter.SelectedIndexChanged
        EnableButtons()
    End Sub
#End Region

#Region "Buttons"
    Private Sub btnBackML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackML.Click
        MAIN.frmBS11.Proceed()
    End Sub

    Private Sub btnPrintML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrintML.Click
        ' Only a successful print returns to the serial list; on failure this screen stays open
        ' with its inputs.
        If Print() Then
            MAIN.frmBS11.Proceed()
        End If
    End Sub

    Private Sub EnableButtons()
        btnPrintML.Enabled = (txtAnzEtt.Text <> "" AndAlso _
                                txtAnzSN.Text <> "" AndAlso _
                                cboPrinter.SelectedIndex <> -1)
    End Sub
#End Region

#Region "Print"
    Private Function Print() As Boolean
        If TransGuid = "" Then
            TransGuid = PocketGuid.StringGuid
        End If

        Dim Result As String = MAIN.Scripter.ExecuteScript("BS11a_REP_SET_PRINT", New String() { _
            KopfRow.RefIdKopf, _
            PosRow.RefIdPos, _
            txtAnzSN.Text, _
            txtAnzEtt.Text, _
            CStr(cboPrinter.SelectedValue), _
            TransGuid}, "|", True)

        If Result = "ERROR" Then
            Return False
        Else
            ' The TransGuid is cleared after a success, so the next print in this visit gets its
            ' own id.
            TransGuid = ""
            ' Stored only after a successful print, so Proceed preselects the printer that last
            ' worked.
            iLastPrinter = cboPrinter.SelectedIndex
            Return True
        End If
    End Function
#End Region

End Class
