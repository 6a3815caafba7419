''' <summary>
''' A menu form that routes the user to other screens through the shared MAIN object. Proceed makes
''' this form MAIN's active window, re-attaches the focus handlers to every button in pnlMenuButtons
''' and puts focus on btnRetML. Each menu button's click calls Proceed on another form, and the back
''' button sets MAIN.ActiveWindow to frmMenu. The focus handlers draw the focused button in bold and
''' switch it back to regular when focus leaves.
''' </summary>
Public Class frmMenuRE

    Public Sub Proceed()
        ' Removing first keeps each button at one handler pair however often Proceed runs, since
        ' RemoveHandler does nothing for a handler not attached.
        RemoveFocusHandlers()
        AddFocusHandlers()
        If MAIN.ActiveWindow IsNot Me Then
            MAIN.ActiveWindow = Me
        End If
        ' Focus is set after the handlers are attached, so btnRetML's GotFocus fires and draws it
        ' bold.
        btnRetML.Focus()
    End Sub
    Private Sub btnBackML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBackML.Click
        MAIN.ActiveWindow = MAIN.frmMenu
    End Sub

    Private Sub Button_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim objButton As OpenNETCF.Windows.Forms.Button2 = TryCast(sender, OpenNETCF.Windows.Forms.Button2)
        If objButton IsNot Nothing Then
            Dim objOldFont As System.Drawing.Font = objButton.Font
            ' Name and size are read from the current font before it is disposed; only the style
            ' changes.
            objButton.Font = New System.Drawing.Font(objButton.Font.Name, objButton.Font.Size, FontStyle.Bold)
            ' Each button has its own font from the designer, so the one replaced can be released.
            objOldFont.Dispose()
        End If
    End Sub

    Private Sub Button_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim objButton As OpenNETCF.Windows.Forms.Button2 = TryCast(sender, OpenNETCF.Windows.Forms.Button2)
        If objButton IsNot Nothing Then
            Dim objOldFont As System.Drawing.Font = objButton.Font
            objButton.Font = New System.Drawing.Font(objButton.Font.Name, objButton.Font.Size, FontStyle.Regular)
            objOldFont.Dispose()
        End If
    End Sub

    Private Sub btnRetML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRetML.Click
        MAIN.frmBS5.Proceed()
    End Sub
    Private Sub btnRepML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRepML.Click
        MAIN.frmBS9.Proceed()
    End Sub
    Private Sub btnENTML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnENTML.Click
        MAIN.frmBS31.Proceed()
    End Sub

    Private Sub btnULML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnULML.Click
        MAIN.frmBS13.Proceed(True)
    End Sub
    Private Sub RemoveFocusHandlers()
        ' Each control in the panel is cast to Button2, so any other control type placed in
        ' pnlMenuButtons throws InvalidCastException here.
        For Each objButton As OpenNETCF.Windows.Forms.Button2 In pnlMenuButtons.Controls
            RemoveHandler objButton.GotFocus, AddressOf Button_GotFocus
            RemoveHandler objButton.LostFocus, AddressOf Button_LostFocus
        Next
    End Sub
    Private Sub AddFocusHandlers()
        For Each objButton As OpenNETCF.Windows.Forms.Button2 In pnlMenuButtons.Controls
            AddHandler objButton.GotFocus, AddressOf Button_GotFocus
            AddHandler objButton.LostFocus, AddressOf Button_LostFocus
        Next
    End Sub

End Class
