' Lets the user enter an inventory list number and an LO value, fetches the matching header and
' position data through a script, and passes control to frmBS29 when the data loads. Proceed
' resets the screen and makes this form active. The text handlers keep focus moving between the
' two fields and keep the Next button in step with their contents. Pressing Next, or Enter in
' txtLO, runs GetData, which fills MAIN.Data.IVKopf and MAIN.Data.IVPos before the next form is
' opened.
#Region " Imports "
Imports DalleTro.Windows.Forms
#End Region

''' <summary>
''' Inventure Einstieg
''' </summary>
Public Class frmBS28

    Inherits System.Windows.Forms.Form

#Region " Private Methods "

    'prepare screen
    Friend Sub Proceed()
        InputPanel1.Enabled = True
        txtInvList.Text = ""
        txtLO.Text = ""
        ' Called explicitly because setting an already empty text to "" raises no TextChanged
        ' event, so the button state would otherwise not be refreshed.
        Me.EnableButtons()
        ' The active window is only reassigned when it differs from this form.
        If MAIN.ActiveWindow IsNot Me Then MAIN.ActiveWindow = Me
        txtInvList.Focus()
    End Sub

    Private Sub txtInvList_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInvList.GotFocus
        txtInvList.SelectAll()
    End Sub
    Private Sub txtInvList_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtInvList.TextChanged
        EnableButtons()
    End Sub
    Private Sub txtInvList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtInvList.KeyDown
        ' The Down arrow and Enter (below) both move focus to txtLO, and Handled stops the default
        ' key action.
        If e.KeyCode = Keys.Down Then
            e.Handled = True
            txtLO.Focus()
        End If
    End Sub
    Private Sub txtInvList_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtInvList.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            txtLO.Focus()
        End If
    End Sub
    Private Sub txtLO_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLO.GotFocus
        txtLO.SelectAll()
    End Sub
    Private Sub txtLO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLO.TextChanged
        EnableButtons()
    End Sub
    Private Sub txtLO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLO.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            txtInvList.Focus()
        End If
    End Sub
    Private Sub txtLO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLO.KeyPress
        ' Enter acts as Next only while the button is enabled, that is, while both fields are
        ' filled. The handler ignores its arguments, so Nothing is passed.
        If e.KeyChar = Chr(Keys.Enter) AndAlso btnNextML.Enabled = True Then
            e.Handled = True
            btnNextML_Click(Nothing, Nothing)
        End If
    End Sub
    Private Sub btnBackML_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles btnBackML.Click
        InputPanel1.Enabled = False
        MAIN.ActiveWindow = MAIN.frmMenu
    End Sub
    Private Sub btnNextML_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles btnNextML.Click
        ' On failure GetData has already shown any message and set focus, so the form simply stays
        ' open.
        If GetData() Then
            InputPanel1.Enabled = False
            MAIN.frmBS29.Proceed(True)
        End If

    End Sub
    Private Sub EnableButtons()
        ' Any non-empty text counts, including spaces.
        btnNextML.Enabled = txtInvList.Text <> "" AndAlso txtLO.Text <> ""
    End Sub
    ''' <summary>
    ''' Holt die Inventurdaten für das Tablet
    ''' </summary>
    ''' <returns>Status</returns>
    Private Function GetData() As Boolean
        Dim tmp, t() As String

        ' The script receives both field values. Its trimmed reply is ERROR, NOK1 (list not
        ' found), NOK2 (LO not found), or two CSV blocks joined by "|".
        tmp = MAIN.Scripter.ExecuteScript("BS28_IV_GET_POS", New String() {txtInvList.Text, txtLO.Text}, "|", True).Trim
        ' ERROR fails with no dialog or log entry here.
        If tmp = "ERROR" Then
            Return False
        End If
        If tmp = "NOK1" Then
            Dialogbox.Show(ML.GetTxt("Errors", "BS28InvListNotFound", ""), _
                                DialogBox.Styles.information, ML.GetTxt("Errors", "Caption", ""), 0, Nothing)
            MAIN.Logger.Log(LogType.Error, ProcessId.IV, _
                                String.Format("{0} [InvList={1}]", _
                                                ML.GetTxt("Errors", "BS28InvListNotFound", ""), txtInvList.Text))

            txtInvList.Focus()
            Return False
        Else
            If tmp = "NOK2" Then
                Dialogbox.Show(ML.GetTxt("Errors", "BS28LONotFound", ""), _
                                    DialogBox.Styles.information, ML.GetTxt("Errors", "Caption", ""), 0, Nothing)
                MAIN.Logger.Log(LogType.Error, ProcessId.IV, String.Format("{0} [InvList={1},LO={2}]", _
                                                    ML.GetTxt("Errors", "BS28LONotFound", ""), txtInvList.Text, txtLO.Text))
                txtLO.Focus()
                Return False
            End If

            ' For example, "K|P" splits into two parts and goes on. A reply of "K" or "K|P|Q"
            ' instead shows BadScriptReply, which is not logged.
            t = tmp.Split("|"c)
            If t.Length <> 2 Then
                'internal error
                Dialogbox.Show(ML.GetTxt("Errors", "BadScriptReply", ""), DialogBox.Styles.information, ML.GetTxt("Errors", "Caption", ""), 0, Nothing)

                Return False
            End If

        End If

        'ok->process
        MAIN.Data.IVKopf.Clear()
        ' Both tables are cleared before loading. If ConvertCSV returns Nothing, the method
        ' returns False without its own message.
        MAIN.Data.IVPos.Clear()
        tmp = t(0)
        If MAIN.ConvertCSV(tmp, MAIN.Data.IVKopf) Is Nothing Then Return False
        tmp = t(1)
        If MAIN.ConvertCSV(tmp, MAIN.Data.IVPos) Is Nothing Then Return False
        ' AcceptChanges marks the freshly loaded rows as unchanged.
        MAIN.Data.IVKopf.AcceptChanges()
        MAIN.Data.IVPos.AcceptChanges()
        ' A list with no positions counts as a failure, even though its header was loaded.
        If MAIN.Data.IVPos.Count = 0 Then
            Dialogbox.Show(ML.GetTxt("Errors", "BS28InvListEmpty", ""), _
                                DialogBox.Styles.information, ML.GetTxt("Errors", "Caption", ""), 0, Nothing)
            MAIN.Logger.Log(LogType.Error, ProcessId.IV, String.Format("{0} [InvList={1},LO={2}]", _
             ML.GetTxt("Errors", "BS28InvListEmpty", ""), txtInvList.Text, txtLO.Text))
            txtInvList.Focus()
            Return False
        End If
        Return True
    End Function

#End Region

End Class
