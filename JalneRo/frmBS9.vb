Imports DalleTro.Windows.Forms

Public Class frmBS9

    ''' <summary>
    ''' Clears the repair-order number for a new order and activates this form only if it is not
    ''' already active.
    ''' </summary>
    Friend Sub Proceed()
        ' Clearing fires TextChanged, which disables Next until a number is entered.
        txtRepNr.Text = ""
        If MAIN.ActiveWindow IsNot Me Then MAIN.ActiveWindow = Me
        txtRepNr.Focus()
    End Sub

#Region "Control Events"

    Private Sub txtRepNr_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRepNr.GotFocus
        txtRepNr.SelectAll()
    End Sub

    Private Sub txtRepNr_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRepNr.TextChanged
        EnableButtons()
    End Sub

    Private Sub txtRepNr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRepNr.KeyPress
        ' Enter acts like Next only when Next is enabled, which needs a non-empty number.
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
        If GetPos() Then MAIN.frmBS10.Proceed(True)
    End Sub

#End Region

#Region "Methods"

    Private Sub EnableButtons()
        btnNextML.Enabled = (txtRepNr.Text <> "")
    End Sub

    Private Function GetPos() As Boolean

        ' The repair-order number is the only argument. A reply of "ERROR" returns False without a
        ' dialog here.
        Dim Reply As String = MAIN.Scripter.ExecuteScript _
          ("BS09_REP_GET_POS", New String() {txtRepNr.Text}, "|", True).Trim

        If Reply = "ERROR" Then
            Return False
        ElseIf Reply = "NOK1" Then ' Reparaturauftrag nicht gefunden
            DialogBox.Show(ML.GetTxt("Errors", "BS9RepNotFound", ""), DialogBox.Styles.Err, ML.GetTxt("Errors", "Caption", ""), 0, Nothing)
            MAIN.Logger.Log(LogType.Error, ProcessId.REP, String.Format("{0} [RepNr={1}]", ML.GetTxt("Errors", "BS9RepNotFound", ""), txtRepNr.Text))
            txtRepNr.Focus()
            Return False
        ElseIf Reply = "NOK2" Then ' Reparaturauftrag nicht im richtigen Status
            DialogBox.Show(ML.GetTxt("Errors", "BS9RepStatus", ""), DialogBox.Styles.Err, ML.GetTxt("Errors", "Caption", ""), 0, Nothing)
            MAIN.Logger.Log(LogType.Error, ProcessId.REP, String.Format("{0} [RepNr={1}]", ML.GetTxt("Errors", "BS9RepStatus", ""), txtRepNr.Text))
            txtRepNr.Focus()
            Return False
        End If

        ' A good reply is exactly two CSV blocks joined by "|": the header first, then the
        ' positions.
        Dim replys() As String = Reply.Split(CChar("|"))

        If replys.Length <> 2 Then
            DialogBox.Show(ML.GetTxt("Errors", "BadScriptReply", ""), DialogBox.Styles.Err, ML.GetTxt("Errors", "Caption", ""), 0, Nothing)
            Return False
        End If

        ' Tabellen zunächst leeren, da die Daten im Script angehängt werden...
        MAIN.Data.REPKopf.Clear()
        MAIN.Data.REPPos.Clear()

        If MAIN.ConvertCSV(replys(0), MAIN.Data.REPKopf) Is Nothing Then Return False
        If MAIN.ConvertCSV(replys(1), MAIN.Data.REPPos) Is Nothing Then Return False

        MAIN.Data.REPKopf.AcceptChanges()
        MAIN.Data.REPPos.AcceptChanges()

        Return True

    End Function

#End Region

End Class
