' Drives a scan-and-enter workflow: an article code is scanned into txtArtNr, resolved to an
' article number, and looked up by script so that its texts appear and Panel3 opens. The user then
' fills QLO, QLP and the quantity, and Next checks each of them before passing everything to
' frmBS14.Proceed. Any edit to the article field clears and locks the panel, so the ArtNr field
' always matches the labels shown. Proceed must run first to reset the form, and Exit closes the
' list on the server only when RefIdKopf is set.
Imports DalleTro.Tools
Imports DalleTro.Windows.Forms

Public Class frmBS13

    ''' <summary>
    ''' When empty, Exit goes straight back to the menu without running the end-of-list script;
    ''' Proceed(True) empties it.
    ''' </summary>
    Friend RefIdKopf As String
    ''' <summary>
    ''' Holds the article number resolved on the last Enter in txtArtNr; Next sends this value, not
    ''' the current text box contents.
    ''' </summary>
    Private ArtNr As String
    ''' <summary>
    ''' Set on each Proceed call as a sortable 19-character local timestamp string.
    ''' </summary>
    Friend PickStart As String

    Friend Sub Proceed(ByVal ClearRefId As Boolean)
        If ClearRefId Then RefIdKopf = ""
        PickStart = Now.ToString("yyyy-MM-dd HH:mm:ss")
        txtArtNr.Text = ""
        ' Called explicitly because setting the text to "" raises no TextChanged when the field
        ' was already empty, and the panel must still be reset.
        DisablePanel()
        If Not MAIN.ActiveWindow Is Me Then
            MAIN.ActiveWindow = Me
        End If
        txtArtNr.Focus()
    End Sub

    Private Sub txtArtNr_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtArtNr.GotFocus
        txtArtNr.SelectAll()
    End Sub

    Private Sub txtArtNr_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtArtNr.TextChanged
        ' Fires on typing and on the assignment in the Enter handler alike, which is why Panel3 is
        ' enabled only after that assignment.
        DisablePanel()
    End Sub

    Private Sub txtArtNr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtArtNr.KeyDown
        ' Down moves into the panel only after a successful lookup has enabled it.
        If e.KeyCode = Keys.Down AndAlso Panel3.Enabled Then
            e.Handled = True
            txtQLO.Focus()
        End If
    End Sub

    Private Sub txtArtNr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtArtNr.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            Dim ArtikelEtikettData As Generic.Dictionary(Of String, String) = Nothing
            Dim _ArtNr As String = txtArtNr.Text
            Dim Fehler As String = Nothing
            ' A recognised label yields a dictionary holding ARTNR; Nothing means the raw text is
            ' used unchanged as the article number.
            ArtikelEtikettData = MAIN.ArtikelEtikettParser.ParseCode(txtArtNr.Text, True, ProcessId.UL)
            If Not ArtikelEtikettData Is Nothing Then
                _ArtNr = ArtikelEtikettData.Item("ARTNR")
            End If
            ' This assignment clears the panel through TextChanged, so stale details never survive
            ' a new lookup.
            txtArtNr.Text = _ArtNr
            ArtNr = _ArtNr
            ' On failure the code stays selected so the next scan overwrites it.
            If GetText(_ArtNr) Then
                Panel3.Enabled = True
                txtQLO.Focus()
            Else
                txtArtNr.SelectAll()
                txtArtNr.Focus()
                DisablePanel()
            End If
        End If
    End Sub

    Private Sub txtQLO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQLO.GotFocus
        txtQLO.SelectAll()
    End Sub

    Private Sub txtQLO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQLO.TextChanged
        EnableButtons()
    End Sub

    Private Sub txtQLO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQLO.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            txtArtNr.Focus()
        ElseIf e.KeyCode = Keys.Down Then
            e.Handled = True
            txtQLP.Focus()
        End If
    End Sub

    Private Sub txtQLO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQLO.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            ' Enter only walks the focus chain QLO, QLP, quantity; nothing is submitted until Next
            ' is clicked.
            txtQLP.Focus()
        End If
    End Sub

    Private Sub txtQLP_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQLP.GotFocus
        txtQLP.SelectAll()
    End Sub

    Private Sub txtQLP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtQLP.TextChanged
        EnableButtons()
    End Sub

    Private Sub txtQLP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtQLP.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            txtQLO.Focus()
        ElseIf e.KeyCode = Keys.Down Then
            e.Handled = True
            txtMenge.Focus()
        End If
    End Sub

    Private Sub txtQLP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQLP.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            txtMenge.Focus()
        End If
    End Sub

    Private Sub txtMenge_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMenge.GotFocus
        txtMenge.SelectAll()
    End Sub

    Private Sub txtMenge_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMenge.TextChanged
        EnableButtons()
    End Sub

    Private Sub txtMenge_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMenge.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            txtQLP.Focus()
        End If
    End Sub

    Private Sub txtMenge_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMenge.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            ' The result is ignored here; a failed check just refocuses and selects the quantity.
            MengeCheck()
        End If
    End Sub

    Private Sub btnExitML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExitML.Click
        ' OrElse skips EndList when no list is open; otherwise the window is left only if the end
        ' script did not answer ERROR.
        If String.IsNullOrEmpty(RefIdKopf) OrElse EndList() Then
            MAIN.ActiveWindow = MAIN.frmMenuRE
        End If
    End Sub

    Private Sub btnNextML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextML.Click
        ' Checks run in order: quantity format, then QLP length, then the server check; the first
        ' failure stops the rest.
        If Not MengeCheck() Then Return
        If Not LPCheck() Then Return
        ' The server check gets the quantity formatted with "F0", while frmBS14 receives the raw
        ' text.
        If GetMenge(ArtNr, txtQLO.Text, txtQLP.Text, MAIN.FormatDecimal(txtMenge.Text, False, "F0")) Then
            MAIN.frmBS14.Proceed(ArtNr, lblArtBez1.Text, lblArtBez2.Text, txtQLO.Text, txtQLP.Text, txtMenge.Text, lblBME.Text)
        End If
    End Sub

    Private Sub DisablePanel()
        txtQLO.Text = ""
        txtQLP.Text = ""
        txtMenge.Text = ""
        lblArtBez1.Text = ""
        lblArtBez2.Text = ""
        lblBME.Text = ""
        Panel3.Enabled = False
        EnableButtons()
    End Sub

    Private Sub EnableButtons()
        ' QLP is not required for enabling Next; its length is checked later by LPCheck.
        btnNextML.Enabled = (Panel3.Enabled AndAlso (txtMenge.Text <> "") AndAlso (txtQLO.Text <> ""))
    End Sub

    Private Function MengeCheck() As Boolean
        If Not MAIN.NumericCheck(txtMenge.Text, True, ProcessId.UL) Then
            txtMenge.Focus()
            txtMenge.SelectAll()
            MengeCheck = False
            Exit Function
        End If
        MengeCheck = True
    End Function

    Private Function LPCheck() As Boolean
        ' Only lengths 8 or 10 pass; for example, an empty field (0) or a 9-character entry is
        ' rejected with a dialog and a log entry.
        If (txtQLP.Text.Length <> 8) And (txtQLP.Text.Length <> 10) Then
            DialogBox.Show(ML.GetTxt("Errors", "BS3LPError", ""), DialogBox.Styles.Information, ML.GetTxt("Errors", "Caption", ""), 0, Nothing)
            MAIN.Logger.Log(LogType.Error, ProcessId.UL, _
                ML.GetTxt("Errors", "BS3LPError", "") & " [LP=" & txtQLP.Text & "]")
            txtQLP.Focus()
            txtQLP.SelectAll()
            LPCheck = False
            Exit Function
        End If
        LPCheck = True
    End Function

    Private Function GetText(ByVal ArtNr As String) As Boolean
        'Initialize
        GetText = False
        'Data retrieval
        Dim Antwort As String = MAIN.Scripter.ExecuteScript("BS13_UL_GET_TEXT", New String() {ArtNr}, "|", True).Trim
        'Error handling
        If Antwort = "ERROR" Then Exit Function 'MsgBox Not necessary because it comes from ExecuteScript
        ' The script answers "ERROR", "NOK1" for an unknown article, or CSV data for the article.
        If Antwort = "NOK1" Then
            DialogBox.Show(ML.GetTxt("Errors", "BS13NotFound", ""), DialogBox.Styles.Information, ML.GetTxt("Errors", "Caption", ""), 0, Nothing)
            MAIN.Logger.Log(LogType.Error, ProcessId.UL, _
                ML.GetTxt("Errors", "BS13NotFound", "") & " [ArtikelNr=" & ArtNr & "]")
            Exit Function
        End If
        'Upload converion
        MAIN.Data.ULInfo.Clear()
        If MAIN.ConvertCSV(Antwort, MAIN.Data.ULInfo) Is Nothing Then
            Exit Function 'MsgBox Not necessary because it comes from ConvertCSV
        End If
        ' Marks the freshly loaded rows as unchanged.
        MAIN.Data.ULInfo.AcceptChanges()
        'Display
        Dim DtRow As DtSt.ULInfoRow
        ' Only the first row is shown, even if the reply holds several.
        DtRow = MAIN.Data.ULInfo(0)
        lblArtBez1.Text = DtRow.ArtBez1
        lblArtBez2.Text = DtRow.ArtBez2
        lblBME.Text = DtRow.BME
        'Return value
        GetText = True
    End Function

    ''' <summary>
    ''' Runs BS13_UL_SET_END for RefIdKopf; any reply other than ERROR counts as success.
    ''' </summary>
    Private Function EndList() As Boolean
        'Initialize
        EndList = False
        'Batch processing of entered data
        Dim Antwort As String = MAIN.Scripter.ExecuteScript("BS13_UL_SET_END", New String() {RefIdKopf}, "|", True).Trim
        'Error handling
        If Antwort = "ERROR" Then Exit Function 'MsgBox Not necessary because it comes from ExecuteScript
        'Return value
        EndList = True
    End Function

    ''' <summary>
    ''' Sends article, QLO, QLP and the formatted quantity to BS13_UL_GET_CHECK; NOK1 means the
    ''' quantity was refused, ERROR was already reported by the script runner, and any other reply
    ''' is accepted.
    ''' </summary>
    Private Function GetMenge(ByVal ArtNr As String, ByVal LO As String, ByVal LP As String, ByVal Menge As String) As Boolean
        'Initialize
        GetMenge = False
        Dim Antwort As String
        'Data retrieval
        Antwort = MAIN.Scripter.ExecuteScript("BS13_UL_GET_CHECK", New String() {ArtNr, LO, LP, Menge}, "|", True).Trim
        'Error handling
        If Antwort = "ERROR" Then Exit Function 'MsgBox Not necessary because it comes from ExecuteScript
        If Antwort = "NOK1" Then
            DialogBox.Show(ML.GetTxt("Errors", "BS13Menge", ""), DialogBox.Styles.Information, ML.GetTxt("Errors", "Caption", ""), 0, Nothing)
            MAIN.Logger.Log(LogType.Error, ProcessId.UL, ML.GetTxt("Errors", "BS13Menge", "") & " [ArtikelNr=" & ArtNr & ", QLO=" & LO & ", QLP=" & LP & ", Menge=" & Menge & "]")
            Exit Function
        End If
        'Return value
        GetMenge = True
    End Function

End Class
