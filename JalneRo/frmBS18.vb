''' <summary>
''' Lets the user enter a storage order number in txtAuf and, on Next or Enter, asks a script for
''' that order, loads the returned header and position data into the shared MAIN.Data tables, and
''' then hands over to frmBS19. Proceed resets the entry and activates this form. The Next button is
''' enabled only while the entry is non-empty, and Back returns to the menu form.
''' </summary>
Public Class frmBS18

#Region " Events "
    ''' <summary>
    ''' Clearing the text raises TextChanged, which disables Next until something is typed again.
    ''' </summary>
    Friend Sub Proceed()
        txtAuf.Text = ""

        If Not MAIN.ActiveWindow Is Me Then MAIN.ActiveWindow = Me
        txtAuf.Focus()
    End Sub

    Private Sub txtRetNr1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAuf.GotFocus
        ' Selecting everything lets the next input replace the previous value instead of appending
        ' to it.
        txtAuf.SelectAll()
    End Sub

    Private Sub txtRetNr1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAuf.TextChanged
        EnableButtons()
    End Sub

    Private Sub btnBackML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBackML.Click
        MAIN.ActiveWindow = MAIN.frmMenu
    End Sub

    Private Sub txtAuf_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAuf.KeyPress
        ' Enter acts as Next only when Next is enabled, so an empty entry is ignored. Setting
        ' Handled stops the key from being processed further.
        If e.KeyChar = Chr(Keys.Enter) Then
            If btnNextML.Enabled Then
                e.Handled = True
                btnNextML_Click(Nothing, Nothing)
            End If
        End If
    End Sub

    Private Sub btnNextML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNextML.Click
        ' frmBS19 is opened only when GetPos has loaded data.
        If (GetPos()) Then
            MAIN.frmBS19.Proceed(True)
        End If
    End Sub

#End Region

#Region " Private Functions "
    Private Sub EnableButtons()
        btnNextML.Enabled = (txtAuf.Text <> "")
    End Sub

    Private Function GetPos() As Boolean
        Dim args() As String
        Dim fields() As String
        Dim reply As String

        args = New String(0) {txtAuf.Text}
        ' A reply such as "A|B" splits into a header part and a positions part. "NOK1" and "NOK2"
        ' are handled first as error codes.
        reply = MAIN.Scripter.ExecuteScript("BS18_KOF_GET_POS", args, "|", True).Trim

        ' Returns without showing a message of its own.
        If (reply = "ERROR") Then Return False

        If (reply = "NOK1") Then
            DalleTro.Windows.Forms.DialogBox.Show(ML.GetTxt("Errors", "BS18AufNotFound", ""), DalleTro.Windows.Forms.DialogBox.Styles.Err, ML.GetTxt("Errors", "Caption", ""), 0, Nothing)
            MAIN.Logger.Log(LogType.Error, ProcessId.KOF, String.Format("{0} [Lagerauftrag={1}]", ML.GetTxt("Errors", "BS18AufNotFound", ""), txtAuf.Text))
            txtAuf.Focus()
            Return False
        End If

        If (reply = "NOK2") Then
            DalleTro.Windows.Forms.DialogBox.Show(ML.GetTxt("Errors", "BS18AufStatus", ""), DalleTro.Windows.Forms.DialogBox.Styles.Err, ML.GetTxt("Errors", "Caption", ""), 0, Nothing)
            MAIN.Logger.Log(LogType.Error, ProcessId.KOF, String.Format("{0} [Lagerauftrag={1}]", ML.GetTxt("Errors", "BS18AufStatus", ""), txtAuf.Text))
            txtAuf.Focus()
            Return False
        End If

        fields = reply.Split("|"c)

        ' Any reply without exactly two parts is rejected before the tables are touched, so the
        ' previous data stays as it was.
        If fields.Length <> 2 Then
            DalleTro.Windows.Forms.DialogBox.Show(ML.GetTxt("Errors", "BadScriptReply", ""), DalleTro.Windows.Forms.DialogBox.Styles.Err, ML.GetTxt("Errors", "Caption", ""), 0, Nothing)
            Return False
        End If

        ' Both tables are emptied so that rows from an earlier order do not mix in. If a
        ' conversion below fails, the tables may be left partly filled.
        MAIN.Data.KOFKopf.Clear()
        MAIN.Data.KOFPos.Clear()

        If MAIN.ConvertCSV(fields(0), MAIN.Data.KOFKopf) Is Nothing Then Return False
        If MAIN.ConvertCSV(fields(1), MAIN.Data.KOFPos) Is Nothing Then Return False

        ' Marks the loaded rows as unchanged.
        MAIN.Data.KOFKopf.AcceptChanges()
        MAIN.Data.KOFPos.AcceptChanges()

        Return True
    End Function

#End Region


End Class
