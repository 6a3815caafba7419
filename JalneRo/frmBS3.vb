' Books one picking position: Proceed loads a position row, shows its article, open quantity and
' storage location, and resets the pick start time, print flag and transaction id. The quantity
' and LP boxes and the serial-number checkbox each call EnableButtons, which decides whether
' saving is allowed. A save click validates both fields, may first open frmBS3a for printing when
' EttPflicht is "1", and otherwise runs Save and returns to frmBS2. ProceedFromPrinting takes a
' print result back and can book at once. TransGuid survives failed saves of unchanged input and
' is cleared on any edit or successful save.
Imports DalleTro.Windows.Forms

Public Class frmBS3

    Private PosRow As DtSt.ELPosRow
    Private sPickStart As String
    Private bPrinted As Boolean
    ''' <summary>
    ''' Transaction id sent with the booking; when empty, Save generates a new one, so a retry after
    ''' a failed script call with unchanged input sends the same id again.
    ''' </summary>
    Private TransGuid As String

#Region "Aufruf frmBS3"

    ''' <summary>
    ''' Save reads PosRow without a null check, so this must run before the save button can be used.
    ''' </summary>
    Friend Sub Proceed(ByVal PosRow As DtSt.ELPosRow)
        Me.PosRow = PosRow

        ' The pick start time is captured once per position in sortable text form and passed
        ' unchanged to the booking script.
        sPickStart = Now.ToString("yyyy-MM-dd HH:mm:ss")
        bPrinted = False
        TransGuid = ""

#Region "Anzeige Lagerort/Einheit"
        lblPos.Text = PosRow.PosNr
        lblArtNr.Text = PosRow.ArtikelNr
        lblArtBez1.Text = ReplaceAmpersand(PosRow.ArtikelBez1)
        lblArtBez2.Text = ReplaceAmpersand(PosRow.ArtikelBez2)
        ' The open quantity comes from GetOpenMenge on target and actual quantity, is formatted
        ' without decimals and is followed by the unit.
        lblOffMge.Text = String.Format("{0} {1}", _
          FormatDecimal(GetOpenMenge(PosRow.SollMenge, PosRow.IstMenge).ToString, True, "F0"), _
          PosRow.BME)
        lblLO.Text = PosRow.Lagerort
        lblBME.Text = PosRow.BME
        cbxSnML.Checked = False
#End Region

#Region "Sichtbarkeit Seriennummer Pflicht-Bereich"
        If PosRow.SNPflicht = "1" Then
            lblSnPflichtML.Visible = True
            cbxSnML.Enabled = True
        Else
            lblSnPflichtML.Visible = False
            cbxSnML.Enabled = False
        End If
#End Region

#Region "Werte löschen/Button Buchen abwählen, etc."
        ' Clearing the boxes raises TextChanged, which also clears TransGuid; EnableButtons is
        ' still called explicitly because an already empty box raises no change event.
        txtMenge.Text = ""
        txtLP.Text = ""
        EnableButtons()
#End Region

        If Not (ActiveWindow Is Me) Then ActiveWindow = Me
        txtMenge.Focus()
    End Sub

    ''' <summary>
    ''' Printed can only set bPrinted, never clear it, so a print counts until the next Proceed; if
    ''' Save fails or is declined, the form stays active instead of returning to the list.
    ''' </summary>
    Friend Sub ProceedFromPrinting(ByVal Printed As Boolean, ByVal BookAfter As Boolean)
        If Printed Then
            bPrinted = True
        End If
        EnableButtons()
        If BookAfter = True Then
            If Save() Then
                MAIN.frmBS2.Proceed(True)
                Exit Sub
            End If
        End If
        If Not (ActiveWindow Is Me) Then ActiveWindow = Me
    End Sub

#End Region

#Region "Sichtbarkeit Toolbar-Buttons"

    Private Sub EnableButtons()

        ' Both fields must be non-empty; when SNPflicht is "1" the checkbox must also be ticked,
        ' and while the checkbox is enabled a print or a tick is required.
        btnSaveML.Enabled = (txtMenge.Text <> "") And (txtLP.Text <> "")
        If PosRow IsNot Nothing AndAlso PosRow.SNPflicht = "1" Then
            btnSaveML.Enabled = (txtMenge.Text <> "") And (txtLP.Text <> "") _
                                And (cbxSnML.Checked = True)
        End If
        If btnSaveML.Enabled = True Then
            If cbxSnML.Enabled = True Then
                btnSaveML.Enabled = (bPrinted = True) Or (cbxSnML.Checked = True)
            End If
        End If
    End Sub

#End Region

#Region "Change EventHandler Checkboxen"

    Private Sub cbxSnML_CheckStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbxSnML.CheckStateChanged
        EnableButtons()
    End Sub

#End Region

#Region "Steuerung Textbox Menge"

    Private Sub txtMenge_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMenge.GotFocus
        txtMenge.SelectAll()
    End Sub

    Private Sub txtMenge_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMenge.TextChanged
        EnableButtons()
        'Bei Änderungen in mehrfach Eingaben, ist ein neuer Transguid notwendig
        TransGuid = ""
    End Sub

    Private Sub txtMenge_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMenge.KeyDown
        'Next Field (LP), wenn Pfeil nach unten
        If e.KeyCode = Keys.Down Then
            e.Handled = True
            txtLP.Focus()
        End If
    End Sub

    Private Sub txtMenge_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMenge.KeyPress
        ' Enter is consumed here; focus moves to LP only if the quantity passes MengeCheck, which
        ' otherwise refocuses and selects the quantity.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            If MengeCheck() Then
                txtLP.Focus()
            End If
        End If
    End Sub

#End Region

#Region "Steuerung Textbox LP"

    Private Sub txtLP_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLP.GotFocus
        txtLP.SelectAll()
    End Sub

    Private Sub txtLP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLP.TextChanged
        EnableButtons()
        'Bei Änderungen in mehrfach Eingaben, ist ein neuer Transguid notwendig
        TransGuid = ""
    End Sub

    Private Sub txtLP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLP.KeyDown
        'Next Field (Menge), wenn Pfeil nach oben
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            txtMenge.Focus()
        End If
    End Sub

#End Region

#Region "Printing: SN"

    Private Sub btnSnPrintML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSnPrintML.Click
        ' Opens printing without booking afterwards, so the quantity passed is 0.
        MAIN.frmBS3a.Proceed(PosRow, False, 0)
    End Sub

#End Region

#Region "Click Back/Save/Info"

    Private Sub btnBackML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBackML.Click
        MAIN.frmBS2.Proceed(False)
    End Sub

    Private Sub btnInfoML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInfoML.Click
        MAIN.frmBS4.Proceed(PosRow)
    End Sub

    Private Sub btnSaveML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveML.Click
        If Not (MengeCheck()) Then Exit Sub
        If Not (LPCheck()) Then Exit Sub

        'EXTENSION - ETT
        If Not bPrinted AndAlso PosRow.EttPflicht = "1" Then
            ' The entered quantity goes to the print form and Save is not called here, so nothing
            ' is booked from this click.
            MAIN.frmBS3a.Proceed(PosRow, True, GetMenge(txtMenge.Text))
            Exit Sub
        End If

        If Save() Then
            MAIN.frmBS2.Proceed(True)
        Else
            'Bei allfällig erfolgten Fehlern Markierung der Menge wiederherstellen
            txtMenge.SelectAll()
            txtMenge.Focus()
        End If

    End Sub

#End Region

#Region "Checks"

    Private Function MengeCheck() As Boolean
        If Not (NumericCheck(txtMenge.Text, True, ProcessId.EL)) Then
            txtMenge.Focus()
            txtMenge.SelectAll()
            Return False
        Else
            Return True
        End If
    End Function

    Private Function LPCheck() As Boolean
        ' The LP must be exactly 8 or 10 characters; 9 characters, for example, shows the error,
        ' logs the entered value and selects the box again.
        If txtLP.Text.Length <> 8 And txtLP.Text.Length <> 10 Then
            DialogBox.Show(ML.GetTxt("Errors", "BS3LPError", ""), DialogBox.Styles.Err, ML.GetTxt("Errors", "Caption", ""), 0, Nothing)
            Logger.Log(LogType.Error, ProcessId.EL, String.Format("{0} [LP={1}]", ML.GetTxt("Errors", "BS3LPError", ""), txtLP.Text))
            txtLP.Focus()
            txtLP.SelectAll()
            Return False
        Else
            Return True
        End If
    End Function

#End Region

#Region "Save"

    Private Function Save() As Boolean
        Dim DsResult As String
        Dim Mge, Soll, IstMenge As Decimal

        Mge = GetMenge(txtMenge.Text)
        IstMenge = GetMenge(PosRow.IstMenge)
        Soll = GetMenge(PosRow.SollMenge)

        ' Example: Soll 10, Ist 4, entry 5 gives 9, so the message shows 10 and 9; answer 1 leaves
        ' Save with its default False, and the click handler reselects the quantity.
        If Mge + IstMenge <> Soll Then
            If ShowStandardMessageBox("frmBS3b", 1, _
                                      FormatDecimal(PosRow.SollMenge, True, "F0"), _
                                      FormatDecimal(CStr(Mge + IstMenge), True, "F0")) = 1 Then Exit Function
        End If

        ' An existing id is kept, so a failed attempt and its retry share one id.
        If TransGuid = "" Then
            TransGuid = PocketGuid.StringGuid
        End If

        'Update
        DsResult = Scripter.ExecuteScript("BS03_EL_SET_POS", _
                  New String() {PosRow.RefIdPos, _
                               sPickStart, _
                               FormatDecimal(txtMenge.Text, False, "F0"), _
                               PosRow.Lagerort, _
                               txtLP.Text, _
                               TransGuid}, "|", True).Trim
        ' Only the exact trimmed reply "ERROR" counts as failure; TransGuid is left set for the
        ' retry.
        If DsResult = "ERROR" Then
            Return False
        End If

        TransGuid = ""

        ' The row stores the cumulative quantity as text, e.g. Ist 4 plus entry 6 becomes "10".
        PosRow.IstMenge = (Mge + IstMenge).ToString

        ' A position is finished only when the total equals the target exactly; an overshoot
        ' leaves it open.
        If Mge + IstMenge = Soll Then
            'Fertig setzen
            PosRow.Finished = "1"
        End If

        'Update Dataset
        Data.ELPos.AcceptChanges()

        Return True
    End Function

#End Region

End Class
