Imports DalleTro.Windows.Forms

Public Class frmBS5

    ''' <summary>
    ''' Clears the return number and activates this form only if it is not already active.
    ''' </summary>
    Friend Sub Proceed()
        ' Clearing fires TextChanged, which disables Next until a number is entered.
        txtRetNr1.Text = ""
        If MAIN.ActiveWindow IsNot Me Then MAIN.ActiveWindow = Me
        txtRetNr1.Focus()
    End Sub

    Private Sub txtRetNr1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRetNr1.GotFocus
        txtRetNr1.SelectAll()
    End Sub

    Private Sub txtRetNr1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRetNr1.TextChanged
        EnableButtons()
    End Sub

    Private Sub txtRetNr1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRetNr1.KeyPress
        ' Enter (also the one a scanner sends) acts like Next only when Next is enabled.
        If e.KeyChar = ChrW(Keys.Enter) Then
            If btnNextML.Enabled Then
                e.Handled = True
                btnNextML_Click(Nothing, Nothing)
            End If
        End If
    End Sub

    Private Sub btnBackML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackML.Click
        MAIN.ActiveWindow = MAIN.frmMenuRE
    End Sub

    Private Sub btnNextML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextML.Click
        If GetPos() Then MAIN.frmBS6.Proceed(True)
    End Sub

    Private Sub EnableButtons()
        btnNextML.Enabled = (txtRetNr1.Text <> "")
    End Sub

    Private Function GetPos() As Boolean
        ' The return number is the only argument. A reply of "ERROR" returns False without a
        ' dialog here.
        Dim Reply As String = MAIN.Scripter.ExecuteScript("BS05_RET_GET_POS", New String() {txtRetNr1.Text}, "|", True).Trim

        If Reply = "ERROR" Then
            Return False
        ElseIf Reply = "NOK1" Then ' Retoure nicht gefunden
            DialogBox.Show(ML.GetTxt("Errors", "BS5RetNrNotFound", ""), DialogBox.Styles.Err, ML.GetTxt("Errors", "Caption", ""), 0, Nothing)
            MAIN.Logger.Log(LogType.Error, ProcessId.RET, String.Format("{0} [RetNr={1}]", ML.GetTxt("Errors", "BS5RetNrNotFound", ""), txtRetNr1.Text))
            txtRetNr1.Focus()
            Return False
        ElseIf Reply = "NOK2" Then ' Retoure nicht im richtigen Status (z.B. abgeschlossen)
            DialogBox.Show(ML.GetTxt("Errors", "BS5RetStatus", ""), DialogBox.Styles.Err, ML.GetTxt("Errors", "Caption", ""), 0, Nothing)
            MAIN.Logger.Log(LogType.Error, ProcessId.RET, String.Format("{0} [RetNr={1}]", ML.GetTxt("Errors", "BS5RetStatus", ""), txtRetNr1.Text))
            txtRetNr1.Focus()
            Return False
        End If

        ' A good reply is exactly two CSV blocks joined by "|": the header first, then the lines.
        Dim replys() As String = Reply.Split("|"c)

        If replys.Length <> 2 Then
            DialogBox.Show(ML.GetTxt("Errors", "BadScriptReply", ""), DialogBox.Styles.Err, ML.GetTxt("Errors", "Caption", ""), 0, Nothing)
            Return False
        End If

        ' Tabellen zunächst leeren, da die Daten im Script angehängt werden...
        MAIN.Data.RETKopf.Clear()
        MAIN.Data.RETPos.Clear()

        If MAIN.ConvertCSV(replys(0), MAIN.Data.RETKopf) Is Nothing Then Return False
        If MAIN.ConvertCSV(replys(1), MAIN.Data.RETPos) Is Nothing Then Return False

        MAIN.Data.RETKopf.AcceptChanges()
        MAIN.Data.RETPos.AcceptChanges()

        Return True
    End Function

End Class
