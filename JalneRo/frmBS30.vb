' Records a counted quantity and an eight- or ten-character location for one position row, then
' passes them to the server script and returns to frmBS29. Proceed loads the row, takes the header
' from row 0 of IVKopf and resets per-visit state. The quantity and location fields are checked on
' Enter or on the save button. Save may add a separate row when the location changes, warns about
' quantity differences, calls the script and then updates the local table.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports DalleTro.Windows.Forms

Public Class frmBS30

    Private KopfRow As DtSt.IVKopfRow
    Private PosRow As DtSt.IVPosRow
    ''' <summary>
    ''' Time the screen was opened for this row, in "yyyy-MM-dd HH:mm:ss" form; it is sent to the
    ''' script as one of its arguments.
    ''' </summary>
    Private sPickStart As String
    ''' <summary>
    ''' Set after the first quantity-mismatch warning so that the next mismatching save asks for
    ''' confirmation instead. Proceed resets it for each new row.
    ''' </summary>
    Private Difference As Boolean

    ''' <summary>
    ''' Must run before the form is used, because every handler relies on the PosRow and KopfRow
    ''' fields it sets.
    ''' </summary>
    Friend Sub Proceed(ByVal PosRow As DtSt.IVPosRow)

        Me.PosRow = PosRow
        KopfRow = MAIN.Data.IVKopf(0)

        sPickStart = Now().ToString("yyyy-MM-dd HH:mm:ss")
        Difference = False

        lblInv.Text = KopfRow.InvList
        lblArtNr.Text = PosRow.ArtikelNr
        lblArtBez1.Text = MAIN.ReplaceAmpersand(PosRow.ArtikelText1)
        lblArtBez2.Text = MAIN.ReplaceAmpersand(PosRow.ArtikelText2)
        lblLO.Text = KopfRow.LO
        lblLP.Text = PosRow.LP
        lblBME.Text = PosRow.BME
        txtMenge.Text = ""
        txtLP.Text = ""
        EnableButtons()

        If MAIN.ActiveWindow IsNot Me Then MAIN.ActiveWindow = Me
        txtMenge.Focus()

    End Sub

    Private Sub txtMenge_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMenge.GotFocus
        txtMenge.SelectAll()
    End Sub
    Private Sub txtMenge_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMenge.TextChanged
        EnableButtons()
    End Sub
    Private Sub txtMenge_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMenge.KeyDown
        If e.KeyCode = Keys.Down Then
            e.Handled = True
            txtLP.Focus()
        End If
    End Sub
    Private Sub txtMenge_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMenge.KeyPress
        ' Enter validates the quantity before moving to the location field, but the Down arrow in
        ' KeyDown moves without validating.
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            If MengeCheck() Then txtLP.Focus()
        End If
    End Sub

    Private Sub txtLP_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLP.GotFocus
        txtLP.SelectAll()
    End Sub
    Private Sub txtLP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLP.TextChanged
        EnableButtons()
    End Sub
    Private Sub txtLP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLP.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            txtMenge.Focus()
        End If
    End Sub

    Private Sub btnBackML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackML.Click
        ' Leaving the screen discards only an unfinished row that is marked new. Existing rows
        ' stay untouched.
        If PosRow.IsNew = "1" AndAlso PosRow.Finished = "0" Then
            MAIN.Data.IVPos.RemoveIVPosRow(PosRow)
            MAIN.Data.IVPos.AcceptChanges()
        End If
        MAIN.frmBS29.Proceed(False)
    End Sub

    Private Sub btnSaveML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveML.Click
        If Not MengeCheck() Then Exit Sub
        If Not LPCheck() Then Exit Sub
        If Save() Then MAIN.frmBS29.Proceed(True)
    End Sub

    Private Sub EnableButtons()
        ' Only non-empty text is required here. Format and length are checked when the button is
        ' clicked.
        btnSaveML.Enabled = (txtMenge.Text <> "" AndAlso txtLP.Text <> "")
    End Sub

    Private Function MengeCheck() As Boolean
        If Not MAIN.NumericCheck(txtMenge.Text, True, ProcessId.IV) Then
            txtMenge.Focus()
            txtMenge.SelectAll()
            Return False
        Else
            Return True
        End If
    End Function
    
    Private Function LPCheck() As Boolean
        ' Only the length is checked, so nine or eleven characters are rejected, while any
        ' characters of length 8 or 10 pass.
        If txtLP.Text.Length <> 8 And txtLP.Text.Length <> 10 Then
            DialogBox.Show(ML.GetTxt("Errors", "BS3LPError", ""), DialogBox.Styles.Err, ML.GetTxt("Errors", "Caption", ""), 0, Nothing)
            MAIN.Logger.Log(LogType.Error, ProcessId.IV, String.Format("{0} [LP={1}]", ML.GetTxt("Errors", "BS3LPError", ""), txtLP.Text))
            txtLP.Focus()
            txtLP.SelectAll()
            Return False
        Else
            Return True
        End If
    End Function

    Private Function Save() As Boolean

        Dim bKeepPos As Boolean
        Dim sMenge As Decimal = MAIN.GetMenge(txtMenge.Text)
        Dim sSollMenge As Decimal = MAIN.GetMenge(PosRow.SollMenge)

        Dim IVPosRow As DtSt.IVPosRow = PosRow

        ' For an existing row whose location was changed, answer 1 cancels. Any other answer adds
        ' a separate row for the entered location, and the steps below then work on that row
        ' instead of PosRow.
        If PosRow.IsNew = "0" AndAlso PosRow.LP <> txtLP.Text Then
            If MAIN.ShowStandardMessageBox("frmBS30c", 1, New String() {PosRow.ArtikelNr, txtLP.Text}) = 1 Then
                txtLP.SelectAll()
                txtLP.Focus()
                Return False
            Else
                IVPosRow = MAIN.Data.IVPos.AddIVPosRow(PocketGuid.StringGuid(), PosRow.ArtikelNr, PosRow.ArtikelText1, PosRow.ArtikelText2, "0", PosRow.BME, "", txtLP.Text, "1", "1")
            End If
        End If

        ' Example: with a target quantity of 10 and 8 entered, the first save shows frmBS30a,
        ' clears both fields and fails. A second mismatching save asks frmBS30b, and answer 1
        ' clears the fields again, while any other answer goes on to the script.
        If IVPosRow.IsNew = "0" AndAlso sMenge <> sSollMenge Then
            If Not Difference Then
                Difference = True
                MAIN.ShowStandardMessageBox("frmBS30a", 1, New String() {})
                txtMenge.Text = ""
                txtLP.Text = ""
                txtMenge.Focus()
                Return False
            Else
                If MAIN.ShowStandardMessageBox("frmBS30b", 1, New String() {}) = 1 Then
                    txtMenge.Text = ""
                    txtLP.Text = ""
                    txtMenge.Focus()
                    Return False
                End If
            End If
        End If

        ' The arguments are joined with "|", and the quantity is formatted with no decimals ("F0")
        ' before it is sent.
        Dim sRes As String = MAIN.Scripter.ExecuteScript("BS30_IV_SET_POS", New String() {KopfRow.RefIdKopf, KopfRow.LO, IVPosRow.RefIdPos, MAIN.FormatDecimal(txtMenge.Text, False, "F0"), txtLP.Text, sPickStart, IVPosRow.IsNew, IVPosRow.ArtikelNr, IVPosRow.ArtikelText1, IVPosRow.ArtikelText2, IVPosRow.BME}, "|", True).Trim

        ' After the script call, a row marked new is removed from the local table, unless the call
        ' returned ERROR for the row this screen still shows. An existing row is kept.
        bKeepPos = True
        If IVPosRow.IsNew = "1" AndAlso (sRes <> "ERROR" OrElse IVPosRow IsNot PosRow) Then
            MAIN.Data.IVPos.RemoveIVPosRow(IVPosRow)
            MAIN.Data.IVPos.AcceptChanges()
            bKeepPos = False
        End If

        ' On ERROR the form stays open with its input. Otherwise a kept row is marked finished,
        ' and the caller is told to proceed.
        If sRes = "ERROR" Then
            Return False
        Else
            If bKeepPos Then
                PosRow.Finished = "1"
                MAIN.Data.IVPos.AcceptChanges()
            End If
            Return True
        End If

    End Function

End Class
