' Shows one article's number, descriptions, source location, source position and quantity, takes a
' target location and target position from the user, and posts the move through a script. Proceed
' fills the labels, clears the inputs and gives this form focus. Saving runs LPCheck and then
' Save, and on success hands control back to frmBS13 through its Proceed(False). TransGuid is
' shared between the text handlers and Save, so a save that failed is retried with the same id
' unless an input has changed since.
Imports DalleTro.Windows.Forms

Public Class frmBS14

#Region ""
    ''' <summary>
    ''' Raw quantity passed to the script, while lblMenge shows only the formatted text with its
    ''' unit.
    ''' </summary>
    Private Menge As String
    ''' <summary>
    ''' Empty means no save attempt is pending, and the next save creates a new id.
    ''' </summary>
    Private TransGuid As String
#End Region

#Region "Init"
    Friend Sub Proceed(ByVal ArtNr As String, _
                      ByVal ArtBez1 As String, _
                      ByVal ArtBez2 As String, _
                      ByVal QLO As String, _
                      ByVal QLP As String, _
                      ByVal Menge As String, _
                      ByVal BME As String)

        Me.Menge = Menge
        ' Cleared so a new article never inherits the id of the previous one.
        TransGuid = ""

        lblArtNr.Text = ArtNr
        lblArtBez1.Text = ArtBez1
        lblArtBez2.Text = ArtBez2
        lblLO.Text = QLO
        lblLP.Text = QLP
        lblMenge.Text = String.Format("{0} {1}", MAIN.FormatDecimal(Menge, True, "F0"), BME)
        txtZLO.Text = ""
        txtZLP.Text = ""

        EnableButtons()

        If MAIN.ActiveWindow IsNot Me Then MAIN.ActiveWindow = Me
        txtZLO.Focus()

    End Sub
#End Region

#Region "LO"
    Private Sub txtZLO_GotFocus(ByVal sender As Object, _
                              ByVal e As System.EventArgs) Handles txtZLO.GotFocus

        txtZLO.SelectAll()

    End Sub

    Private Sub txtZLO_TextChanged(ByVal sender As Object, _
                                  ByVal e As System.EventArgs) Handles txtZLO.TextChanged

        EnableButtons()
        ' Any edit drops the pending id, so the changed input is sent as a new transaction and not
        ' as a retry.
        TransGuid = ""

    End Sub
    Private Sub txtZLO_KeyDown(ByVal sender As Object, _
                             ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtZLO.KeyDown
        ' Down arrow and Enter both move on to the position field, and Up in that field comes
        ' back.
        If e.KeyCode = Keys.Down Then
            e.Handled = True
            txtZLP.Focus()
        End If

    End Sub
    Private Sub txtZLO_KeyPress(ByVal sender As Object, _
                              ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtZLO.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            txtZLP.Focus()
        End If

    End Sub
#End Region

#Region "LP"
    Private Sub txtZLP_GotFocus(ByVal sender As Object, _
                              ByVal e As System.EventArgs) Handles txtZLP.GotFocus

        txtZLP.SelectAll()

    End Sub
    Private Sub txtZLP_TextChanged(ByVal sender As Object, _
                                   ByVal e As System.EventArgs) Handles txtZLP.TextChanged

        EnableButtons()
        TransGuid = ""

    End Sub
    Private Sub txtZLP_KeyDown(ByVal sender As Object, _
                ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtZLP.KeyDown

        If e.KeyCode = Keys.Up Then
            e.Handled = True
            txtZLO.Focus()
        End If

    End Sub
#End Region

#Region "Buttons"
    Private Sub btnBackML_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles btnBackML.Click

        ' Returns to frmBS13 without saving anything.
        MAIN.ActiveWindow = MAIN.frmBS13

    End Sub
    Private Sub btnSaveML_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles btnSaveML.Click

        If Not LPCheck() Then Exit Sub
        If Save() Then
            ' frmBS13 is only resumed after a successful save, so after a failure the user stays
            ' here with the inputs intact.
            MAIN.frmBS13.Proceed(False)
        End If

    End Sub
    Private Sub EnableButtons()

        ' Assigns 0 or 1, which converts to False or True, so Save is enabled only when both
        ' fields are non-empty.
        btnSaveML.Enabled = If(txtZLO.Text = "" OrElse txtZLP.Text = "", 0, 1)

    End Sub
#End Region

#Region "Checks"
    Private Function LPCheck() As Boolean

        ' Only positions of 8 or 10 characters pass, so a 9-character entry shows the error and is
        ' selected for correction.
        If txtZLP.Text.Length <> 8 And txtZLP.Text.Length <> 10 Then
            DialogBox.Show(ML.GetTxt("Errors", "BS3LPError", ""), DialogBox.Styles.Err, ML.GetTxt("Errors", "Caption", ""), 0, Nothing)
            MAIN.Logger.Log(LogType.Error, ProcessId.UL, String.Format("{0} [LP={1}]", ML.GetTxt("Errors", "BS3LPError", ""), txtZLP.Text))
            txtZLP.Focus()
            txtZLP.SelectAll()
            Return False
        End If

        Return True

    End Function
#End Region

#Region "Save"
    Private Function Save() As Boolean
        Dim RESULT As String

        If TransGuid = "" Then TransGuid = PocketGuid.StringGuid()

        ' Arguments go to the script in this fixed order, joined with "|", and the returned text
        ' is trimmed.
        RESULT = MAIN.Scripter.ExecuteScript("BS14_UL_SET_POS", _
                                {MAIN.frmBS13.RefIdKopf, _
                                lblArtNr.Text, _
                                lblLO.Text, _
                                lblLP.Text, _
                                txtZLO.Text, _
                                txtZLP.Text, _
                                Menge, _
                                MAIN.frmBS13.PickStart, _
                                TransGuid}, "|", True).Trim

        ' TransGuid is kept on "ERROR", so a retry sends the same id.
        If RESULT = "ERROR" Then Return False

        TransGuid = ""
        ' A non-empty result replaces frmBS13's RefIdKopf, and an empty result leaves it
        ' unchanged.
        If Not String.IsNullOrEmpty(RESULT) Then MAIN.frmBS13.RefIdKopf = RESULT

        Return True
    End Function
#End Region

End Class
