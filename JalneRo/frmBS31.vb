' Handles one entry per scan: a scanned label or typed article number is turned into an article
' number (and possibly a serial number), the article is looked up by script, and once a serial
' number is present the pair is stored by a second script. Proceed is the entry and reset point,
' the Enter handler on the label box drives the lookup, and DisablePanel/EnableButtons keep Panel3
' and the save button consistent with the current state. A successful save calls Proceed, so the
' form is ready for the next scan.
Imports OpenNETCF.Windows.Forms
Imports DalleTro.Windows.Forms

Public Class frmBS31

#Region "Methods"

    ''' <summary>
    ''' DisablePanel is called explicitly because clearing an already empty box raises no
    ''' TextChanged event.
    ''' </summary>
    Friend Sub Proceed()
        txtSNEtt.Text = ""
        DisablePanel()
        If Not MAIN.ActiveWindow Is Me Then MAIN.ActiveWindow = Me
        txtSNEtt.Focus()
    End Sub

#End Region

#Region "Events"

    Private Sub txtSNEtt_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSNEtt.GotFocus
        txtSNEtt.SelectAll()
    End Sub

    Private Sub txtSNEtt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSNEtt.TextChanged
        DisablePanel()
    End Sub

    Private Sub txtSNEtt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSNEtt.KeyDown
        ' Moving down to the serial box is allowed only after a successful lookup has enabled
        ' Panel3.
        If (e.KeyCode = Keys.Down) AndAlso (Panel3.Enabled = True) Then
            e.Handled = True
            txtSN.Focus()
        End If
    End Sub

    Private Sub txtSNEtt_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSNEtt.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            ' An empty Enter is left unhandled and does nothing.
            If txtSNEtt.Text = "" Then Exit Sub
            e.Handled = True
            txtSN.Text = ""

            Dim ArtNr As String = txtSNEtt.Text
            Dim SN As String = Nothing
            ' When the parser returns a result, its ARTNR and SN entries replace the raw input.
            ' Otherwise the whole input is treated as the article number and no serial number is
            ' prefilled.
            Dim Ett As Dictionary(Of String, String) = _
                MAIN.ArtikelEtikettParser.ParseCode(txtSNEtt.Text, True, ProcessId.ENT)
            If Not Ett Is Nothing Then
                ArtNr = Ett("ARTNR")
                SN = Ett("SN")
            End If
            ' Writing the parsed article number raises TextChanged, which runs DisablePanel. So
            ' the panel must only be enabled after this line.
            txtSNEtt.Text = ArtNr

            If GetInfo(ArtNr) Then
                ' A serial number is prefilled only when it came from the parsed label.
                If Not SN Is Nothing Then txtSN.Text = SN
                Panel3.Enabled = True
                EnableButtons()
                txtSN.SelectAll()
                txtSN.Focus()
            Else
                DisablePanel()
                txtSNEtt.SelectAll()
                txtSNEtt.Focus()
            End If
        End If
    End Sub

    Private Sub txtSN_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSN.GotFocus
        txtSN.SelectAll()
    End Sub

    Private Sub txtSN_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSN.TextChanged
        EnableButtons()
    End Sub

    Private Sub txtSN_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSN.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            txtSNEtt.Focus()
        End If
    End Sub

    Private Sub btnExitML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExitML.Click
        ' The soft keyboard is hidden before control returns to the menu form.
        InputPanel1.Enabled = False
        MAIN.ActiveWindow = MAIN.frmMenuRE
    End Sub

    Private Sub btnTastML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTastML.Click
        InputPanel1.Enabled = Not InputPanel1.Enabled
    End Sub

    Private Sub btnSaveML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveML.Click
        If Save() Then Proceed()
    End Sub

#End Region

#Region "Procedures"

    Private Sub DisablePanel()
        lblArtBez1.Text = ""
        lblArtBez2.Text = ""
        txtSN.Text = ""
        Panel3.Enabled = False
        EnableButtons()
    End Sub

    Private Sub EnableButtons()
        ' Saving needs both a successful lookup and a non-empty serial number.
        btnSaveML.Enabled = Panel3.Enabled AndAlso (Not txtSN.Text = "")
    End Sub

    Private Function GetInfo(ByVal ArtNr As String) As Boolean
        ' The trimmed reply is either "ERROR", "NOK1" or CSV data describing the article.
        Dim Info As String = _
            MAIN.Scripter.ExecuteScript("BS31_ENT_GET_INFO", New String() {ArtNr}, "|", True).Trim
        'if ERROR, something seriously went wrong.
        If Info = "ERROR" Then Return False
        'if NOK1, no article was found
        If Info = "NOK1" Then
            ' The not-found text is shown to the user and logged together with the article number
            ' that was searched.
            DialogBox.Show(ML.GetTxt("Errors", "BS31NotFound", ""), _
                           DialogBox.Styles.Err, ML.GetTxt("Errors", "Caption", ""), 0, Nothing)
            MAIN.Logger.Log(LogType.Error, ProcessId.ENT, _
                            String.Format("{0} [ArtikelNr={1}]", _
                                          ML.GetTxt("Errors", "BS31NotFound", ""), ArtNr))
            Return False
        End If
        'Convert the result to an DataTable and store it in the dataset.
        MAIN.Data.ENTInfo.Clear()
        ' The table was cleared first so that rows from an earlier article never remain. If the
        ' conversion fails, the description labels stay blank.
        If MAIN.ConvertCSV(Info, MAIN.Data.ENTInfo) Is Nothing Then Return False
        If MAIN.Data.ENTInfo.Count > 0 Then
            lblArtBez1.Text = MAIN.Data.ENTInfo(0).ArtBez1
            lblArtBez2.Text = MAIN.Data.ENTInfo(0).ArtBez2
        End If
        MAIN.Data.ENTInfo.AcceptChanges()
        Return True
    End Function

    Private Function Save() As Boolean
        Dim Response As String = MAIN.Scripter.ExecuteScript("BS31_ENT_SET_POS", _
                                                             New String() {txtSNEtt.Text, txtSN.Text}, "|", True).Trim
        ' Any reply other than "ERROR" counts as a successful save.
        Return Not (Response = "ERROR")
    End Function

#End Region

End Class
