' Main menu form that gates each menu button by rights loaded from a script, or from a built-in
' response in dummy mode. Proceed refreshes the status text and window title, sets the button
' states, rewires the focus handlers and makes this form the active window. The feature buttons
' run a light login first and open their screen only if it succeeds. Logoff asks for confirmation
' before returning to the login form. Settings reopens whichever of the status or setup screens
' was used last.
Imports DalleTro.Windows.Forms

Public Class frmMenu

    Sub Proceed()

        MAIN.Status.Text = MAIN.UserName
        DisableButtons()

        Dim v As Version = System.Reflection.Assembly.GetExecutingAssembly.GetName.Version
        Me.Text = "Hauptmenü " & v.Major.ToString & "." & v.Minor.ToString

        v = Nothing

        ' Removing before adding keeps repeated Proceed calls from attaching each handler twice,
        ' since RemoveHandler on an unattached handler does nothing.
        RemoveFocusHandlers()
        AddFocusHandlers()

        If MAIN.ActiveWindow IsNot Me Then MAIN.ActiveWindow = Me

    End Sub

    Private Sub btnLogoff_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLogoffML.Click
        ' Any answer other than No proceeds to logoff.
        If DialogBox.Show(ML.GetTxt("Questions", "Logoff", ""), DialogBox.Styles.Question, ML.GetTxt("Questions", "AppEndCaption", ""), 1, Nothing) = DialogResult.No Then Exit Sub

        MAIN.frmLogin.Proceed()
    End Sub

    Private Sub btnSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSettingsML.Click
        ' If the last setup screen is neither of these, the click does nothing.
        If MAIN.frmLastSetup Is MAIN.frmStatus Then
            MAIN.frmStatus.Proceed()
        ElseIf MAIN.frmLastSetup Is MAIN.frmSetup Then
            MAIN.frmSetup.Proceed()
        End If
    End Sub

    Private Sub Button_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Non-Button2 senders are ignored.
        Dim oSender As OpenNETCF.Windows.Forms.Button2 = TryCast(sender, OpenNETCF.Windows.Forms.Button2)
        If oSender IsNot Nothing Then
            Dim oOldFont As Font = oSender.Font
            oSender.Font = New Font(oSender.Font.Name, oSender.Font.Size, FontStyle.Bold)
            ' Each button has its own font from the designer, so the one replaced can be released.
            oOldFont.Dispose()
        End If
    End Sub

    Private Sub Button_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim oSender As OpenNETCF.Windows.Forms.Button2 = TryCast(sender, OpenNETCF.Windows.Forms.Button2)
        If oSender IsNot Nothing Then
            Dim oOldFont As Font = oSender.Font
            oSender.Font = New Font(oSender.Font.Name, oSender.Font.Size, FontStyle.Regular)
            oOldFont.Dispose()
        End If
    End Sub

    Private Sub btnELML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnELML.Click
        If LoginLight() Then
            MAIN.frmBS1.Proceed()
        End If
    End Sub

    Private Sub btnREML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnREML.Click
        If LoginLight() Then
            MAIN.frmMenuRE.Proceed()
        End If
    End Sub

    Private Sub btnKOML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnKOML.Click
        If LoginLight() Then
            MAIN.frmBS15.Proceed()
        End If
    End Sub

    Private Sub btnKOFML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnKOFML.Click
        If LoginLight() Then
            MAIN.frmBS18.Proceed()
        End If
    End Sub

    Private Sub btnVEML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVEML.Click
        If LoginLight() Then
            MAIN.frmBS24.Proceed()
        End If
    End Sub

    Private Sub btnIVML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnIVML.Click
        If LoginLight() Then
            MAIN.frmBS28.Proceed()
        End If
    End Sub

    Private Sub RemoveFocusHandlers()
        ' The typed loop variable means every control in pnlMenuButtons must be a Button2, or the
        ' cast throws.
        For Each itm As OpenNETCF.Windows.Forms.Button2 In pnlMenuButtons.Controls
            RemoveHandler itm.GotFocus, AddressOf Me.Button_GotFocus
            RemoveHandler itm.LostFocus, AddressOf Me.Button_LostFocus
        Next
    End Sub

    Private Sub AddFocusHandlers()
        For Each itm As OpenNETCF.Windows.Forms.Button2 In pnlMenuButtons.Controls
            AddHandler itm.GotFocus, AddressOf Me.Button_GotFocus
            AddHandler itm.LostFocus, AddressOf Me.Button_LostFocus
        Next
    End Sub

    Private Sub DisableButtons()
        Dim resp As String
        ' Clearing first keeps rows from a previous Proceed from enabling buttons.
        MAIN.Data.MenuRights.Clear()
        If MAIN.DummyValues Then
            resp = DummyLoadResp()
        Else
            resp = MAIN.Scripter.ExecuteScript("BS00_GET_MENU_RIGHTS", True)
        End If
        ' If the response can't be converted, every button is disabled.
        If MAIN.ConvertCSV(resp, MAIN.Data.MenuRights) Is Nothing Then
            For Each itm As OpenNETCF.Windows.Forms.Button2 In pnlMenuButtons.Controls
                itm.Enabled = False
            Next
            Exit Sub
        End If
        For Each itm As OpenNETCF.Windows.Forms.Button2 In pnlMenuButtons.Controls
            Try
                ' A button tagged "EL" looks up Name='MDE_MENU_EL' and is enabled only when that
                ' row's Status is exactly "1"; a missing row (index 0 on an empty result) or a
                ' null Tag throws and falls into the catch.
                itm.Enabled = DirectCast(MAIN.Data.MenuRights.Select("Name='MDE_MENU_" & itm.Tag.ToString & "'")(0), DtSt.MenuRightsRow).Status.Equals("1")
            Catch ex As Exception
                itm.Enabled = False
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Only the header line is returned, with no rows for any button, so in dummy mode no button
    ''' can match a rights row.
    ''' </summary>
    Private Function DummyLoadResp() As String
        Dim rb As New System.Text.StringBuilder
        rb.Append("Name;Status")

        Return rb.ToString
    End Function

    Private Function LoginLight() As Boolean
        ' Dummy mode always passes without contacting the script.
        If MAIN.DummyValues Then Return True
        Dim Resp As String
        Dim parameter As String() = New String() {MAIN.DeviceMAC, MAIN.Manufacturer, MAIN.DeviceIP}
        Resp = MAIN.Scripter.ExecuteScript("BS00_LOGIN_LIGHT", parameter, "|", True)
        ' Only the exact response "ERROR" blocks navigation; any other response, including an
        ' empty one, counts as success.
        If Resp = "ERROR" Then
            Return False
        End If
        Return True
    End Function
End Class
