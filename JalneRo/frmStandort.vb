''' <summary>
''' Lets the logged-on user choose a location from the shared Data.Values rows whose Key is
''' 'Standort', sorted by their Sort column. The user can then either log off back to the login form
''' or save the choice through a script and move on to the menu form. Proceed must run first to bind
''' the combo box and show the user.
''' </summary>
Public Class frmStandort

    Friend Sub Proceed()
        lblUser.Text = UserID
        lblUserName.Text = UserName
        Dim oDv As New DataView(Data.Values)
        oDv.Sort = "Sort"
        oDv.RowFilter = "Key = 'Standort'"
        cbxStandort.DataSource = oDv
        cbxStandort.DisplayMember = "Name"
        cbxStandort.ValueMember = "ID"
        ' Clearing the selection after binding means no location is preselected, so EnableButtons
        ' keeps Next disabled until the user picks one.
        cbxStandort.SelectedIndex = -1
        EnableButtons()
        If Not ActiveWindow Is Me Then ActiveWindow = Me
        cbxStandort.Focus()
    End Sub

    Private Sub cbxStandort_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxStandort.SelectedIndexChanged
        EnableButtons()
    End Sub

    Private Sub btnLogoffML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogoffML.Click

        Dim question As String = ML.GetTxt("Questions", "Logoff", "")
        Dim style As DalleTro.Windows.Forms.DialogBox.Styles = DalleTro.Windows.Forms.DialogBox.Styles.Question
        Dim Caption As String = ML.GetTxt("Questions", "AppEndCaption", "")
        Dim Buttondefault As Integer = 1
        Dim obj As Control = Nothing

        ' Only an explicit No keeps this form open; any other result returns to login.
        Select Case CInt(DalleTro.Windows.Forms.DialogBox.Show(question, style, Caption, Buttondefault, obj))
            Case System.Windows.Forms.DialogResult.No

            Case Else
                MAIN.frmLogin.Proceed()
        End Select

    End Sub

    Private Sub btnNextML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextML.Click

        ' SelectedValue comes from the ID column set as ValueMember.
        If SetStandort(cbxStandort.SelectedValue) Then
            MAIN.frmMenu.Proceed()
        Else
            cbxStandort.Focus()
        End If

    End Sub

    Private Function SetStandort(ByVal Standort As String) As Boolean

        Dim result As String = Scripter.ExecuteScript("BS00_SET_USER_STANDORT", Standort, True)

        ' Only the exact result "ERROR" counts as failure; any other string is treated as success.
        If result = "ERROR" Then
            Return False
        End If

        Return True

    End Function

    Private Sub EnableButtons()
        btnNextML.Enabled = Not cbxStandort.SelectedIndex = -1
    End Sub

End Class
