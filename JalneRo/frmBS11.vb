' Captures the serial numbers of one position with serial-number duty before it is booked in
' frmBS12. Proceed starts a fresh dtSubPos for each position. Each Enter in txtSn parses the scan,
' rejects a duplicate, adds a row (RefIdPos, time, quantity "1", serial) to that table and to
' lstSn, and then looks up the serial's latest movement through a script. frmBS11a comes back
' through the parameterless Proceed, which keeps the table, and btnNextML hands the table to
' frmBS12.
Imports DalleTro.Windows.Forms

Public Class frmBS11

    Private PosRow As DtSt.REPPosRow
    Private dtSubPos As DtSt.REPSubPosDataTable

    Friend Sub Proceed(ByVal PosRow As DtSt.REPPosRow, ByVal SN As String)
        Me.PosRow = PosRow

        ' A new table is created on each call, so serials of a previous position never reach this
        ' booking.
        dtSubPos = New DtSt.REPSubPosDataTable

        ' Without serial-number duty this screen is skipped and the booking gets the still-empty
        ' table.
        If PosRow.SNPflicht <> "1" Then
            MAIN.frmBS12.Proceed(PosRow, dtSubPos)
            Exit Sub
        End If

        lblPos.Text = PosRow.PosNr
        lblArtNr.Text = PosRow.ArtikelNr
        lblArtBez1.Text = MAIN.ReplaceAmpersand(PosRow.ArtikelBez1)
        lblArtBez2.Text = MAIN.ReplaceAmpersand(PosRow.ArtikelBez2)
        ' The open quantity is shown with its unit. It does not drop as serials are scanned,
        ' because IstMenge only changes when frmBS12 saves.
        lblOffMge.Text = String.Format("{0} {1}", MAIN.FormatDecimal(MAIN.GetOpenMenge(PosRow.SollMenge, PosRow.IstMenge).ToString, True, "F0"), PosRow.BME)

        lstSn.Items.Clear()
        lblAuftragsNr.Text = ""
        lblBewDatum.Text = ""

        ' A serial handed in from the label scanned in frmBS10 becomes the first entry.
        If Not String.IsNullOrEmpty(SN) Then
            ' This row has the same shape as the one built in txtSn_KeyPress. AcceptChanges marks
            ' it Unchanged, so the table never carries pending additions.
            dtSubPos.AddREPSubPosRow(PosRow.RefIdPos, Now.ToString("yyyy-MM-dd HH:mm:ss"), "1", SN)
            dtSubPos.AcceptChanges()
            lstSn.Items.Add(SN)
            GetInfo(SN)
        End If

        UpdateMgeInfo()
        txtSn.Text = ""

        If MAIN.ActiveWindow IsNot Me Then MAIN.ActiveWindow = Me
        txtSn.Focus()

    End Sub

    ''' <summary>
    ''' Called by frmBS11a to switch back to this window; the scanned serials and the info shown
    ''' are kept.
    ''' </summary>
    Friend Sub Proceed()
        If MAIN.ActiveWindow IsNot Me Then MAIN.ActiveWindow = Me
        txtSn.Focus()
    End Sub

    Private Sub txtSn_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSn.GotFocus

        txtSn.SelectAll()

    End Sub

    Private Sub txtSn_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSn.KeyPress
        ' Only Enter submits; every other key is typed into the box as usual.
        If e.KeyChar <> ChrW(Keys.Enter) Then Exit Sub

        e.Handled = True

        If txtSn.Text = "" Then
            DialogBox.Show(ML.GetTxt("Errors", "BS11Empty", ""), DialogBox.Styles.Information, ML.GetTxt("Errors", "Caption", ""), 0, Nothing)
            MAIN.Logger.Log(LogType.Error, ProcessId.REP, String.Format("{0} [ArtNr={1}]", ML.GetTxt("Errors", "BS11Empty", ""), Me.PosRow.ArtikelNr))
            txtSn.SelectAll()
            txtSn.Focus()
            Exit Sub
        End If

        Dim parseResult As Dictionary(Of String, String) = Nothing
        Dim SN As String = txtSn.Text
        ' When the parser recognises an article label, it returns a dictionary whose "SN" entry is
        ' the serial. When it returns Nothing, the typed text itself is taken as the serial.
        parseResult = MAIN.ArtikelEtikettParser.ParseCode(txtSn.Text, True, ProcessId.REP)
        If parseResult IsNot Nothing Then
            SN = parseResult.Item("SN")
        End If
        ' The duplicate check, the new row and the list below all read this value, so it is
        ' written back first.
        txtSn.Text = SN

        If IsAlreadyInList(txtSn.Text) Then
            DialogBox.Show(ML.GetTxt("Errors", "BS11Double", ""), DialogBox.Styles.Information, ML.GetTxt("Errors", "Caption", ""), 0, Nothing)
            MAIN.Logger.Log(LogType.Error, ProcessId.REP, String.Format("{0} [ArtNr={1}, S/N={2}]", ML.GetTxt("Errors", "BS11Double", ""), Me.PosRow.ArtikelNr, txtSn.Text))
            txtSn.SelectAll()
            txtSn.Focus()
            Exit Sub
        End If

        dtSubPos.AddREPSubPosRow(Me.PosRow.RefIdPos, Now.ToString("yyyy-MM-dd HH:mm:ss"), "1", txtSn.Text)

        dtSubPos.AcceptChanges()

        lstSn.Items.Add(txtSn.Text)

        UpdateMgeInfo()

        ' The info shown is always that of the serial scanned last.
        GetInfo(txtSn.Text)

        txtSn.Text = ""
        txtSn.Focus()
    End Sub

    Private Sub btnBackML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackML.Click
        MAIN.frmBS10.Proceed(False)
    End Sub

    Private Sub btnSNML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSNML.Click
        MAIN.frmBS11a.Proceed(PosRow)
    End Sub

    Private Sub btnNextML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextML.Click
        MAIN.frmBS12.Proceed(PosRow, dtSubPos)
    End Sub

    Private Function IsAlreadyInList(ByVal SN As String) As Boolean
        ' Single quotes are doubled for the filter expression, so a serial A'1 is searched as
        ' SN='A''1' instead of breaking the expression.
        Return dtSubPos.Select("SN='" & SN.Replace("'", "''") & "'").Length > 0
    End Function

    Private Sub UpdateMgeInfo()
        ' Shows the scanned count over the open quantity; for example, 3 serials against 5 open
        ' gives "3/5".
        Me.lblMenge.Text = String.Format("{0}/{1}", dtSubPos.Count.ToString, MAIN.FormatDecimal(MAIN.GetOpenMenge(PosRow.SollMenge, PosRow.IstMenge).ToString, True, "F0"))
    End Sub

    ''' <summary>
    ''' Loads the history of the serial into REPInfo and shows its first row (the latest movement):
    ''' order number and movement date. With no row, or on "ERROR", both labels stay empty.
    ''' </summary>
    Private Sub GetInfo(ByVal SN As String)
        ' The labels are cleared first, so a failed lookup never leaves the previous serial's info
        ' on screen.
        lblAuftragsNr.Text = ""
        lblBewDatum.Text = ""

        ' The arguments are the serial and the article number. The reply is trimmed so the "ERROR"
        ' check still matches when trailing white space follows.
        Dim reply As String = MAIN.Scripter.ExecuteScript("BS11_REP_GET_INFO", New String() {SN, PosRow.ArtikelNr}, "|", True).Trim
        If reply = "ERROR" Then Exit Sub

        ' The table is emptied and its changes accepted before the reply is loaded, so only the
        ' rows for this serial are read below.
        MAIN.Data.REPInfo.Clear()
        MAIN.Data.REPInfo.AcceptChanges()
        ' When ConvertCSV returns Nothing, the method ends here with both labels still empty.
        If MAIN.ConvertCSV(reply, MAIN.Data.REPInfo) Is Nothing Then Exit Sub
        MAIN.Data.REPInfo.AcceptChanges()

        If MAIN.Data.REPInfo.Count > 0 Then
            lblAuftragsNr.Text = MAIN.Data.REPInfo(0).AuftragsNr
            lblBewDatum.Text = MAIN.Data.REPInfo(0).BewDatum
        End If
    End Sub

End Class
