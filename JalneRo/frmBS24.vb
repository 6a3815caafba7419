''' <summary>
''' Looks up the order number typed in txtAuf through the script "BS24_VE_GET_POS" and, when the
''' lookup succeeds, loads the returned CSV into MAIN.Data.VEKopf and passes control to
''' MAIN.frmBS25.Proceed(True). Proceed resets the input and activates the form. Every text change
''' updates btnNextML, so an empty number cannot be submitted, and Enter submits only while that
''' button is enabled. Back goes to MAIN.frmMenu without touching any data.
''' </summary>
Public Class frmBS24

    Friend Sub Proceed()
        ' Clearing the text raises TextChanged, which disables btnNextML until something is typed
        ' again.
        txtAuf.Text = ""
        If MAIN.ActiveWindow IsNot Me Then MAIN.ActiveWindow = Me
        txtAuf.Focus()
    End Sub

    Private Sub txtRetNr1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAuf.GotFocus
        txtAuf.SelectAll()
    End Sub

    Private Sub txtRetNr1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAuf.TextChanged
        EnableButtons()
    End Sub

    Private Sub txtAuf_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAuf.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) Then
            If btnNextML.Enabled Then
                ' Marking the key handled keeps the Enter character out of the text box before the
                ' click handler is called directly.
                e.Handled = True
                btnNextML_Click(Nothing, Nothing)
            End If
        End If
    End Sub

    Private Sub btnBackML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackML.Click
        MAIN.ActiveWindow = MAIN.frmMenu
    End Sub

    Private Sub btnNextML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextML.Click
        If GetPos() Then MAIN.frmBS25.Proceed(True)
    End Sub

    Private Sub EnableButtons()
        btnNextML.Enabled = (txtAuf.Text <> "")
    End Sub

    Private Function GetPos() As Boolean
        ' The trimmed result is either a status word ("ERROR", "NOK1", "NOK2") or CSV text for the
        ' order header.
        Dim lstrResult As String = MAIN.Scripter.ExecuteScript("BS24_VE_GET_POS", New String() {txtAuf.Text}, "|", True).Trim
        If lstrResult = "ERROR" Then
            ' On "ERROR" this method shows no message and writes no log, and the form stays where
            ' it is.
            Return False
        Else
            Select Case lstrResult
                Case "NOK1" ' Lagerauftragsnummer nicht gefunden
                    DalleTro.Windows.Forms.DialogBox.Show(ML.GetTxt("Errors", "BS24AufNotFound", ""), _
                        DalleTro.Windows.Forms.DialogBox.Styles.Err, _
                        ML.GetTxt("Errors", "Caption", ""), 0, Nothing)
                    MAIN.Logger.Log(LogType.Error, ProcessId.VE, String.Format( _
                        "{0} [Lagerauftrag={1}]", ML.GetTxt("Errors", "BS24AufNotFound", ""), txtAuf.Text))
                    txtAuf.Focus()
                    Return False
                Case "NOK2" ' Lagerauftrag nicht in den richtigen Status gesetzt
                    DalleTro.Windows.Forms.DialogBox.Show(ML.GetTxt("Errors", "BS24AufStatus", ""), _
                        DalleTro.Windows.Forms.DialogBox.Styles.Err, _
                        ML.GetTxt("Errors", "Caption", ""), 0, Nothing)
                    MAIN.Logger.Log(LogType.Error, ProcessId.VE, String.Format( _
                        "{0} [Lagerauftrag={1}]", ML.GetTxt("Errors", "BS24AufStatus", ""), txtAuf.Text))
                    txtAuf.Focus()
                    Return False
                Case Else
                    ' The table is emptied first so rows from an earlier order cannot remain; if
                    ' conversion returns Nothing, the method returns before AcceptChanges.
                    MAIN.Data.VEKopf.Clear()
                    If MAIN.ConvertCSV(lstrResult, MAIN.Data.VEKopf) Is Nothing Then Return False
                    MAIN.Data.VEKopf.AcceptChanges()
                    Return True
            End Select
        End If
    End Function

End Class
