''' <summary>
''' Shows a position row's article data and open quantity, takes two counts and a printer, and sends
''' them with header and position references to the "BS26a_VE_SET_PRINT" script. Proceed must run
''' first because it sets PosRow and KopfRow, which Print reads. Each text or printer change reruns
''' EnableButtons. TransGuid survives failed print attempts and is cleared on success or on the next
''' Proceed, while iLastPrinter carries the last successful printer choice into the next Proceed.
''' Both buttons return to frmBS26 through its Proceed, but the print button does so only when Print
''' returns True.
''' </summary>
Public Class frmBS26a
    Private TransGuid As String
    Private PosRow As DtSt.VEPosRow
    Private KopfRow As DtSt.VEKopfRow
    ''' <summary>
    ''' -1 means no selection, so on the first Proceed no printer is preselected and printing stays
    ''' disabled until one is chosen.
    ''' </summary>
    Private iLastPrinter As Integer = -1

#Region "Create"
    Friend Sub Proceed(ByVal PosRow As DtSt.VEPosRow)
        Dim dv As DataView
        Dim OpenMenge As Decimal

        Me.PosRow = PosRow
        ' The header is always the first row of Data.VEKopf, so that table must hold at least one
        ' row.
        KopfRow = Data.VEKopf(0)

        lblArtNr.Text = PosRow.ArtikelNr
        lblArtBez1.Text = ReplaceAmpersand(PosRow.ArtikelBez1)
        lblArtBez2.Text = ReplaceAmpersand(PosRow.ArtikelBez2)

        OpenMenge = GetOpenMenge(PosRow.SollMenge, PosRow.IstMenge)
        lblOffMge.Text = String.Format("{0} {1}", FormatDecimal(OpenMenge.ToString, True, "F0"), PosRow.BME)

        txtAnzSN.Text = ""
        txtAnzEtt.Text = ""

        dv = New DataView(Data.Values)
        dv.Sort = "Sort"
        ' Only rows keyed 'Printer' are listed, in Sort order. Their ID becomes the SelectedValue
        ' passed to the script.
        dv.RowFilter = "Key = 'Printer'"

        cboPrinter.DataSource = dv
        cboPrinter.DisplayMember = "Name"
        cboPrinter.ValueMember = "ID"
        ' The earlier choice is restored by its position in the sorted view, not by its ID.
        cboPrinter.SelectedIndex = iLastPrinter

        EnableButtons()


        ' A fresh Proceed starts a new transaction id, so a pending id from an abandoned failed
        ' print is dropped.
        TransGuid = ""
        If ActiveWindow IsNot Me Then
            ActiveWindow = Me
        End If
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

    ''' <summary>
    ''' Down arrow and Enter both move focus along txtAnzSN, then txtAnzEtt, then cboPrinter.
    ''' </summary>
    Private Sub txtAnzSN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAnzSN.KeyDown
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
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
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
        MAIN.frmBS26.Proceed()
    End Sub

    Private Sub btnPrintML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrintML.Click
        If Print() Then
            MAIN.frmBS26.Proceed()
        End If
    End Sub

    Private Sub EnableButtons()
        ' For example, "3", "2" and printer index 0 enable the button. An empty field or index -1
        ' disables it. The contents are not checked for being numeric.
        btnPrintML.Enabled = (txtAnzEtt.Text <> "" AndAlso _
                                txtAnzSN.Text <> "" AndAlso _
                                cboPrinter.SelectedIndex <> -1)
    End Sub
#End Region

#Region "Print"
    Private Function Print() As Boolean
        ' A retry after a failed print sends the same TransGuid again.
        If TransGuid = "" Then
            TransGuid = PocketGuid.StringGuid()
        End If

        Dim Result As String
        Dim Parameters() As String

        ' ReDim with 5 gives six slots, indices 0 to 5.
        ReDim Parameters(5)
        Parameters(0) = KopfRow.RefIdKopf
        Parameters(1) = PosRow.RefIdPos
        Parameters(2) = txtAnzSN.Text
        Parameters(3) = txtAnzEtt.Text
        Parameters(4) = CStr(cboPrinter.SelectedValue)
        Parameters(5) = TransGuid

        Result = Scripter.ExecuteScript("BS26a_VE_SET_PRINT", Parameters, "|", True)
        ' Only the exact text "ERROR" counts as failure. Any other result, even an empty one, is
        ' treated as success.
        If Result = "ERROR" Then
            Return False
        Else
            TransGuid = ""
            iLastPrinter = cboPrinter.SelectedIndex
            Return True
        End If
    End Function
#End Region

End Class
