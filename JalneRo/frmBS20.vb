''' <summary>
''' Collects a serial number for one order position before moving on to frmBS21. Proceed skips
''' straight ahead when a serial number is passed in; otherwise it fills the labels from the
''' position row and the order header and waits for input. Pressing Enter runs the scan through the
''' label parser and then acts as the next button.
''' </summary>
Public Class frmBS20

    Dim PosRow As DtSt.KOFPosRow = PosRow

    Friend Sub Proceed(ByVal PosRow As DtSt.KOFPosRow, ByVal SN As String)
        Me.PosRow = PosRow

        If Not String.IsNullOrEmpty(SN) Then
            MAIN.frmBS21.Proceed(PosRow, SN, True)
        Else

            ' The order number always comes from the first header row.
            lblAuf.Text = Data.KOFKopf(0).AuftragsNr
            lblArtNr.Text = PosRow.ArtikelNr
            lblArtBez1.Text = PosRow.ArtikelBez1
            lblArtBez2.Text = PosRow.ArtikelBez2
            txtSn.Text = ""
            ' The box was just cleared, so this leaves the next button disabled.
            EnableButtons()

            If MAIN.ActiveWindow IsNot Me Then
                MAIN.ActiveWindow = Me
            End If
            txtSn.Focus()
        End If
      
    End Sub

    Private Sub txtSn_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSn.GotFocus
        txtSn.SelectAll()
    End Sub

    Private Sub txtSn_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSn.TextChanged
        EnableButtons()
    End Sub

    Private Sub txtSn_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSn.KeyPress
        ' Because the next button is disabled while the box is empty, an Enter on an empty box
        ' falls through unhandled.
        If e.KeyChar = Chr(Keys.Enter) AndAlso btnNextML.Enabled Then
            e.Handled = True

            Dim ean As String = txtSn.Text
            Dim d = MAIN.ArtikelEtikettParser.ParseCode(txtSn.Text, True, ProcessId.KOF)
            ' When the parser returns nothing, the raw typed text is kept as the serial number.
            If d IsNot Nothing Then
                ean = d("SN")
            End If
            txtSn.Text = ean

            btnNextML_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub btnBackML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackML.Click
        MAIN.frmBS19.Proceed(False)
    End Sub

    Private Sub btnNextML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextML.Click
        MAIN.frmBS21.Proceed(Me.PosRow, txtSn.Text, True)
    End Sub

    Private Sub EnableButtons()
        ' Whitespace counts as input, so a single space enables the button.
        btnNextML.Enabled = Not txtSn.Text = ""
    End Sub

End Class
