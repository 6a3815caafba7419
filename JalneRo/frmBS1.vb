' Collects two number fields and a third field, fills the first two from a slash-joined entry, and
' enables Next only when all three hold text. Next sends the joined first/second value and the
' third field to a business script, then reads the reply code. A valid reply carries two CSV
' blocks, which are loaded into MAIN.Data.ELKopf and ELPos before control passes to
' MAIN.frmBS2.Proceed(True). Proceed must be called to reset the form and make it active.
Imports DalleTro.Windows.Forms

Public Class frmBS1

    ''' <summary>
    ''' Clearing the boxes raises TextChanged, so EnableButtons disables Next before the user starts
    ''' typing.
    ''' </summary>
    Friend Sub Proceed()
        txtBestNr1.Text = ""
        txtBestNr2.Text = ""
        txtLiefNr.Text = ""
        If MAIN.ActiveWindow IsNot Me Then MAIN.ActiveWindow = Me
        txtBestNr1.Focus()
    End Sub

#Region "Control Events"

    Private Sub txtBestNr1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBestNr1.GotFocus
        txtBestNr1.SelectAll()
    End Sub

    Private Sub txtBestNr1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBestNr1.TextChanged
        EnableButtons()
    End Sub

    Private Sub txtBestNr1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBestNr1.KeyDown
        If e.KeyCode = Keys.Down Then
            e.Handled = True
            txtBestNr2.Focus()
        End If
    End Sub

    Private Sub txtBestNr1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBestNr1.KeyPress
        ' Enter is marked handled so the box does not process it, and SetBestNr decides where
        ' focus goes next.
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            SetBestNr(txtBestNr1.Text)
        End If
    End Sub

    Private Sub txtBestNr2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBestNr2.GotFocus
        txtBestNr2.SelectAll()
    End Sub

    Private Sub txtBestNr2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBestNr2.TextChanged
        EnableButtons()
    End Sub

    Private Sub txtBestNr2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBestNr2.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            txtBestNr1.Focus()
        ElseIf e.KeyCode = Keys.Down Then
            e.Handled = True
            txtLiefNr.Focus()
        End If
    End Sub

    Private Sub txtBestNr2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtBestNr2.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            SetBestNr(txtBestNr2.Text)
        End If
    End Sub

    Private Sub txtLiefNr_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLiefNr.GotFocus
        txtLiefNr.SelectAll()
    End Sub

    Private Sub txtLiefNr_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLiefNr.TextChanged
        EnableButtons()
    End Sub

    Private Sub txtLiefNr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLiefNr.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            txtBestNr2.Focus()
        End If
    End Sub

    Private Sub btnBackML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackML.Click
        InputPanel1.Enabled = False
        MAIN.ActiveWindow = MAIN.frmMenu
    End Sub

    Private Sub btnKeyML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKeyML.Click
        InputPanel1.Enabled = Not InputPanel1.Enabled
    End Sub

    Private Sub btnNextML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextML.Click
        ' Leaves this form only when GetPos has loaded data; on any failure the user stays here.
        If GetPos() Then
            InputPanel1.Enabled = False
            MAIN.frmBS2.Proceed(True)
        End If
    End Sub

#End Region

#Region "Methods"

    Private Sub EnableButtons()
        ' Each box only has to be non-empty, so a space counts as filled.
        btnNextML.Enabled = Not (txtBestNr1.Text = "" OrElse txtBestNr2.Text = "" OrElse txtLiefNr.Text = "")
    End Sub

    Private Sub SetBestNr(ByVal BestNr As String)

        ' "12/3456" splits into two parts, fills both boxes and moves to the third box. "12/34/56"
        ' gives three parts, falls to the Else branch and, being longer than 2 characters, goes
        ' whole into the second box.
        Dim ty() As String = BestNr.Split(CChar("/"))

        If ty.Length = 2 Then
            txtBestNr1.Text = ty(0)
            txtBestNr2.Text = ty(1)
            txtLiefNr.Focus()
            txtLiefNr.SelectAll()
        Else
            ' Without exactly one slash, entries longer than 2 characters go to the second box and
            ' shorter ones to the first. For example, "7" fills the first box and moves to the
            ' second. "4711" fills the second box and clears the first if the first holds more
            ' than 2 characters.
            If BestNr.Length > 2 Then
                txtBestNr2.Text = BestNr
                If txtBestNr1.Text.Length > 2 Then txtBestNr1.Text = ""
                ' In a single-line If, both statements after Else belong to the Else branch. The
                ' first box is therefore refocused and selected only when it is empty; otherwise
                ' focus moves to the third box.
                If txtBestNr1.Text.Length > 0 Then txtLiefNr.Focus() Else txtBestNr1.Focus() : txtBestNr1.SelectAll()
            Else
                txtBestNr1.Text = BestNr
                txtBestNr2.Focus()
                txtBestNr2.SelectAll()
            End If
        End If
    End Sub

    Private Function GetPos() As Boolean

        ' The reply is trimmed, so surrounding whitespace does not affect the code comparisons
        ' below.
        Dim Reply As String = MAIN.Scripter.ExecuteScript _
          ("BS01_EL_GET_POS", New String() {txtBestNr1.Text & "/" & txtBestNr2.Text, txtLiefNr.Text}, "|", True).Trim

        ' Reply lesen

        If Reply = "ERROR" Then
            ' "ERROR" shows no dialog here and simply keeps the user on the form.
            Return False
        ElseIf Reply = "NOK1" Then
            ' NOK1 and NOK2 are handled the same way: show a dialog, log the joined value and
            ' third field, and return focus to the first box.
            DialogBox.Show(ML.GetTxt("Errors", "BS1BeNrNotFound", ""), DialogBox.Styles.Err, ML.GetTxt("Errors", "Caption", ""), 0, Nothing)
            MAIN.Logger.Log(LogType.Error, ProcessId.EL, String.Format("{0} [BestellNr={1}, Lieferschein={2}]", ML.GetTxt("Errors", "BS1BeNrNotFound", ""), txtBestNr1.Text & "/" & txtBestNr2.Text, txtLiefNr.Text))
            txtBestNr1.Focus()
            Return False
        ElseIf Reply = "NOK2" Then
            DialogBox.Show(ML.GetTxt("Errors", "BS1BeStatus", ""), DialogBox.Styles.Err, ML.GetTxt("Errors", "Caption", ""), 0, Nothing)
            MAIN.Logger.Log(LogType.Error, ProcessId.EL, String.Format("{0} [BestellNr={1}, Lieferschein={2}]", ML.GetTxt("Errors", "BS1BeStatus", ""), txtBestNr1.Text & "/" & txtBestNr2.Text, txtLiefNr.Text))
            txtBestNr1.Focus()
            Return False
        Else
            ' String enthält die beiden Tabellen-Strings getrennt durch | (s. Progress im Business Script)

            Dim replys() As String = Reply.Split(CChar("|"))

            ' The reply must contain exactly one "|". Any extra "|" inside the CSV text yields
            ' more parts and is rejected.
            If replys.Length <> 2 Then
                DialogBox.Show(ML.GetTxt("Errors", "BadScriptReply", ""), DialogBox.Styles.Err, ML.GetTxt("Errors", "Caption", ""), 0, Nothing)
                Return False
            End If

            ' Tabellen zunächst leeren, da die Daten im Script angehängt werden...

            MAIN.Data.ELKopf.Clear()
            ' Without clearing, rows from an earlier lookup would stay alongside the new ones.
            MAIN.Data.ELPos.Clear()

            ' CSV in 2 DataTables einlesen

            If MAIN.ConvertCSV(replys(0), MAIN.Data.ELKopf) Is Nothing Then Return False
            ' A failed conversion returns False, which can leave ELKopf filled and ELPos empty or
            ' partly filled.
            If MAIN.ConvertCSV(replys(1), MAIN.Data.ELPos) Is Nothing Then Return False

            ' AcceptChanges marks the loaded rows as unchanged, so later edits are tracked against
            ' this load.
            MAIN.Data.ELKopf.AcceptChanges()
            MAIN.Data.ELPos.AcceptChanges()

            Return True

        End If

    End Function

#End Region

End Class
