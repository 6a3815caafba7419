Public Class frmMsgBox
    Dim MsgBoxResponse As Integer
    ' Resultat-Werte
    '0 erster Button
    '1 zweiter Button
    '2 dritter Button

    Public Function ShowDialog(ByVal _Caption As String, ByVal _text As String, ByVal _text2 As String, ByVal _btn As String, ByVal _btn2 As String, ByVal _btn3 As String, ByVal FocusedButton As Integer, ByVal ParamArray Args() As String) As Integer

        ' Kept so ShowDialog can hand the active window back after closing. The form is shown before
        ' its buttons are set, so that the chosen one can take the focus.
        parentOfStatus = MAIN.Status.Parent
        MAIN.ActiveWindow = Me
        ' _text2 must be an empty string rather than Nothing, since its Length is read. _text is a
        ' format string for Args, and a placeholder beyond Args throws.
        If _text2.Length > 0 Then
            ' 2 labels 
            lblText.Text = String.Format(_text, Args)
            lblText2.Text = _text2
            lblText3.Visible = False
            lblText.Visible = True
            lblText2.Visible = True

        Else
            ' single text at lblText3
            lblText3.Text = String.Format(_text, Args)
            lblText3.Visible = True
            lblText.Visible = False
            lblText2.Visible = False
        End If
        ' darstellen, alle buttons sichbar machen
        btn1.Visible = True
        btn2.Visible = True
        btn3.Visible = True

        ' Tag holds the index returned, so results count the visible buttons from the left. With
        ' two buttons btn3 returns 1, and with one it returns 0.
        If _btn3.Length > 0 Then
            btn1.Text = _btn
            btn2.Text = _btn2
            btn3.Text = _btn3
            btn1.Tag = 0
            btn2.Tag = 1
            btn3.Tag = 2
            If FocusedButton = 0 Then
                btn1.Focus()
            ElseIf FocusedButton = 1 Then
                btn2.Focus()
            Else
                btn3.Focus()
            End If
        Else
            If _btn2.Length > 0 Then
                btn1.Text = _btn
                btn3.Text = _btn2
                btn2.Visible = False
                btn1.Tag = 0
                btn3.Tag = 1
                If FocusedButton = 0 Then
                    btn1.Focus()
                Else
                    btn3.Focus()
                End If
            Else
                btn3.Text = _btn
                btn1.Visible = False
                btn2.Visible = False
                btn3.Tag = 0
                btn3.Focus()
            End If
        End If
        Me.Text = _Caption
        ' A form already shown can't be shown modally on the desktop.
        Me.Hide()
        MyBase.ShowDialog()
        ' Restores the form whose status bar was taken over.
        MAIN.ActiveWindow = CType(CObj(parentOfStatus), Form)
        Return MsgBoxResponse
    End Function

    Private Sub btn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn1.Click
        MsgBoxResponse = CInt(btn1.Tag)
        Me.Close()
    End Sub

    Private Sub btn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn2.Click
        MsgBoxResponse = CInt(btn2.Tag)
        Me.Close()
    End Sub

    Private Sub btn3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn3.Click
        MsgBoxResponse = CInt(btn3.Tag)
        Me.Close()
    End Sub
    Dim parentOfStatus As Control

    Private Sub frmMsgBox_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        ' Mono's ShowDialog disables every open form, this one too since ActiveWindow has shown it, and a
        ' disabled form doesn't close. Hidden, it hands the status bar back before Mono destroys its handle.
        If Me.Visible Then Me.Enabled = True Else MAIN.Status.Parent = parentOfStatus
    End Sub

    Private Sub frmMsgBox_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        MAIN.Status.Parent = Me
        MAIN.Status.BringToFront()
        DeviceUI.HideStartButton()
        Me.btn2.Focus()
    End Sub
End Class
