Imports DalleTro.Windows.Forms

Public Class frmBS12

    Private PosRow As DtSt.REPPosRow
    Private dtSubPos As DtSt.REPSubPosDataTable
    Private sPickStart As String
    Private TransGuid As String

#Region "Aufruf frmBS12"

    ''' <summary>
    ''' Books the position with the serials captured in frmBS11; the table is empty for a position
    ''' without serial-number duty.
    ''' </summary>
    Friend Sub Proceed(ByVal PosRow As DtSt.REPPosRow, ByVal dtSubPos As DtSt.REPSubPosDataTable)
        Me.PosRow = PosRow
        Me.dtSubPos = dtSubPos

        ' The time the form was opened for this line is sent with the booking as the pick start.
        sPickStart = Now.ToString("yyyy-MM-dd HH:mm:ss")
        TransGuid = ""

        lblPos.Text = PosRow.PosNr
        lblArtNr.Text = PosRow.ArtikelNr
        lblArtBez1.Text = MAIN.ReplaceAmpersand(PosRow.ArtikelBez1)
        lblArtBez2.Text = MAIN.ReplaceAmpersand(PosRow.ArtikelBez2)
        lblOffMge.Text = String.Format("{0} {1}", _
          MAIN.FormatDecimal(MAIN.GetOpenMenge(PosRow.SollMenge, PosRow.IstMenge).ToString, True, "F0"), _
          PosRow.BME)
        lblLO.Text = PosRow.Lagerort
        lblBME.Text = PosRow.BME
        lblSn.Text = dtSubPos.Count.ToString

        ' Each serial row carries the quantity 1, so scanned serials preset the quantity.
        If dtSubPos.Count > 0 Then
            txtMenge.Text = dtSubPos.Count.ToString
        Else
            txtMenge.Text = ""
        End If
        txtLP.Text = ""
        EnableButtons()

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
        ' With serial-number duty the serial screen comes back with its list; otherwise it was
        ' skipped and the position list is shown.
        If PosRow.SNPflicht = "1" Then
            MAIN.frmBS11.Proceed()
        Else
            MAIN.frmBS10.Proceed(False)
        End If
    End Sub

    Private Sub btnSaveML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveML.Click
        ' Both checks run again here because the button can be enabled without Enter ever being
        ' pressed in the quantity field.
        If Not (MengeCheck()) Then Exit Sub
        If Not (LPCheck()) Then Exit Sub

        If Save() Then
            MAIN.frmBS10.Proceed(True)
        Else
            'Bei allfällig erfolgten Fehlern Markierung der Menge wiederherstellen
            txtMenge.SelectAll()
            txtMenge.Focus()
        End If

    End Sub

#End Region

#Region "Checks"

    Private Function MengeCheck() As Boolean
        If Not (MAIN.NumericCheck(txtMenge.Text, True, ProcessId.REP)) Then
            txtMenge.Focus()
            txtMenge.SelectAll()
            Return False
        Else
            Return True
        End If
    End Function

    Private Function LPCheck() As Boolean
        ' The bin must be exactly 8 or 10 characters long. Any other length, including empty, is
        ' rejected and logged.
        If txtLP.Text.Length <> 8 And txtLP.Text.Length <> 10 Then
            DialogBox.Show(ML.GetTxt("Errors", "BS3LPError", ""), DialogBox.Styles.Err, ML.GetTxt("Errors", "Caption", ""), 0, Nothing)
            MAIN.Logger.Log(LogType.Error, ProcessId.REP, String.Format("{0} [LP={1}]", ML.GetTxt("Errors", "BS3LPError", ""), txtLP.Text))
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

        ' Answer 1 exits with the default False, so nothing is booked and the form stays open.
        If Mge + IstMenge <> Soll Then
            If MAIN.ShowStandardMessageBox("frmBS12b", 1, _
                                      MAIN.FormatDecimal(PosRow.SollMenge, True, "F0"), _
                                      MAIN.FormatDecimal(CStr(Mge + IstMenge), True, "F0")) = 1 Then Exit Function
        End If

        ' Kept after a script "ERROR", so a retry with unchanged inputs sends the same TransGuid.
        If TransGuid = "" Then
            TransGuid = PocketGuid.StringGuid
        End If

        ' The serials go along as CSV (RefIdPos;PickStart;Menge;SN) with Lf line ends; the
        ' shared adapter's setting is restored right after.
        Dim oldWeol As Boolean = MAIN.CsvAdapter.WindowsEndOfLine
        MAIN.CsvAdapter.WindowsEndOfLine = False
        Dim CSV As String = MAIN.CsvAdapter.TableToCSV(dtSubPos)
        MAIN.CsvAdapter.WindowsEndOfLine = oldWeol

        DsResult = MAIN.Scripter.ExecuteScript("BS12_REP_SET_POS", _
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

        PosRow.IstMenge = (Mge + IstMenge).ToString

        ' The line is marked finished only on an exact match, as in frmBS3.
        If Mge + IstMenge = Soll Then
            PosRow.Finished = "1"
        End If

        MAIN.Data.REPPos.AcceptChanges()

        Return True
    End Function

#End Region

End Class
