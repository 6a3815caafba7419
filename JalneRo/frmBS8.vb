Imports DalleTro.Windows.Forms

Public Class frmBS8

    Private PosRow As DtSt.RETPosRow
    Private dtSubPos As DtSt.RETSubPosDataTable
    Private sPickStart As String
    Private TransGuid As String

#Region "Aufruf frmBS8"

    ''' <summary>
    ''' Shows the return position for booking. dtSubPos holds the serials scanned in frmBS7 (empty
    ''' for positions without serial-number duty); they are booked together with the quantity.
    ''' </summary>
    Friend Sub Proceed(ByVal PosRow As DtSt.RETPosRow, ByVal dtSubPos As DtSt.RETSubPosDataTable)
        Me.PosRow = PosRow
        Me.dtSubPos = dtSubPos

        ' The time the form was opened for this line is sent with the booking as the pick start.
        sPickStart = Now.ToString("yyyy-MM-dd HH:mm:ss")

#Region "Anzeige Lagerort/Einheit"
        lblPos.Text = PosRow.PosNr
        lblArtNr.Text = PosRow.ArtikelNr
        lblArtBez1.Text = MAIN.ReplaceAmpersand(PosRow.ArtikelBez1)
        lblArtBez2.Text = MAIN.ReplaceAmpersand(PosRow.ArtikelBez2)
        lblOffMge.Text = String.Format("{0} {1}", _
          MAIN.FormatDecimal(MAIN.GetOpenMenge(PosRow.SollMenge, PosRow.IstMenge).ToString, True, "F0"), _
          PosRow.BME)
        lblLO.Text = PosRow.Lagerort
        lblBME.Text = PosRow.BME
#End Region

#Region "Werte löschen/Button Buchen abwählen, etc."
        ' Each scanned serial is one piece, so their number is offered as the quantity.
        txtMenge.Text = ""
        If dtSubPos.Count > 0 Then txtMenge.Text = dtSubPos.Count.ToString
        txtLP.Text = ""
        TransGuid = ""
        EnableButtons()
#End Region

        If MAIN.ActiveWindow IsNot Me Then MAIN.ActiveWindow = Me
        txtMenge.Focus()
    End Sub

#End Region

#Region "Sichtbarkeit Toolbar-Buttons"

    Private Sub EnableButtons()
        ' Booking needs both quantity and bin.
        btnSaveML.Enabled = (txtMenge.Text <> "") And (txtLP.Text <> "")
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

#Region "Click Back/Save"

    Private Sub btnBackML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBackML.Click
        ' With serial-number duty the serial list is shown again as it was; frmBS7.Proceed would
        ' start a new list.
        If PosRow.SNPflicht = "1" Then
            MAIN.ActiveWindow = MAIN.frmBS7
        Else
            MAIN.frmBS6.Proceed(False)
        End If
    End Sub

    Private Sub btnSaveML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveML.Click
        If Not (MengeCheck()) Then Exit Sub
        If Not (LPCheck()) Then Exit Sub

        If Save() Then
            MAIN.frmBS6.Proceed(True)
        Else
            'Bei allfällig erfolgten Fehlern Markierung der Menge wiederherstellen
            txtMenge.SelectAll()
            txtMenge.Focus()
        End If
    End Sub

#End Region

#Region "Checks"

    Private Function MengeCheck() As Boolean
        If Not (MAIN.NumericCheck(txtMenge.Text, True, ProcessId.RET)) Then
            txtMenge.Focus()
            txtMenge.SelectAll()
            Return False
        Else
            Return True
        End If
    End Function

    Private Function LPCheck() As Boolean
        ' The bin must be exactly 8 or 10 characters long, as in frmBS3.
        If txtLP.Text.Length <> 8 And txtLP.Text.Length <> 10 Then
            DialogBox.Show(ML.GetTxt("Errors", "BS3LPError", ""), DialogBox.Styles.Err, ML.GetTxt("Errors", "Caption", ""), 0, Nothing)
            MAIN.Logger.Log(LogType.Error, ProcessId.RET, String.Format("{0} [LP={1}]", ML.GetTxt("Errors", "BS3LPError", ""), txtLP.Text))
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

        Mge = MAIN.GetMenge(txtMenge.Text)
        IstMenge = MAIN.GetMenge(PosRow.IstMenge)
        Soll = MAIN.GetMenge(PosRow.SollMenge)

        ' As in frmBS3: when this booking plus what is already booked differs from the target
        ' quantity, the user confirms first. Answer 1 books nothing.
        If Mge + IstMenge <> Soll Then
            If MAIN.ShowStandardMessageBox("frmBS8b", 1, _
                                           MAIN.FormatDecimal(PosRow.SollMenge, True, "F0"), _
                                           MAIN.FormatDecimal(CStr(Mge + IstMenge), True, "F0")) = 1 Then Return False
        End If

        ' Kept after a script "ERROR", so a retry sends the same TransGuid.
        If TransGuid = "" Then TransGuid = PocketGuid.StringGuid

        ' The serials go as CSV (RefIdPos;PickStart;Menge;SN) with Lf line ends, as frmBS26 sends
        ' its list; the shared adapter's setting is restored right after.
        Dim oldWeol As Boolean = MAIN.CsvAdapter.WindowsEndOfLine
        MAIN.CsvAdapter.WindowsEndOfLine = False
        Dim CSV As String = MAIN.CsvAdapter.TableToCSV(dtSubPos)
        MAIN.CsvAdapter.WindowsEndOfLine = oldWeol

        DsResult = MAIN.Scripter.ExecuteScript("BS08_RET_SET_POS", _
                  New String() {PosRow.RefIdPos, _
                               sPickStart, _
                               MAIN.FormatDecimal(txtMenge.Text, False, "F0"), _
                               PosRow.Lagerort, _
                               txtLP.Text, _
                               CSV, _
                               TransGuid}, "|", True).Trim
        If DsResult = "ERROR" Then
            Return False
        End If

        TransGuid = ""

        ' The list in frmBS6 shows the booked quantity from these local values.
        PosRow.IstMenge = (Mge + IstMenge).ToString
        If Mge + IstMenge = Soll Then
            'Fertig setzen
            PosRow.Finished = "1"
        End If

        'Update Dataset
        MAIN.Data.RETPos.AcceptChanges()

        Return True
    End Function

#End Region

End Class
