' Drives the login screen: it collects user and password, sends them through MAIN.Scripter (or
' builds a canned reply in DummyValues mode), and on success stores user data in MAIN before
' moving on to the location or menu screen. Keyboard handlers let Enter and the arrow keys move
' between the two fields, and every text change re-runs EnableButtons to gate the Login and Exit
' buttons. Proceed must be called to show the form, since it clears both fields and sets the
' initial button state. Activated hides the device start button, and Exit turns system components
' back on before closing the application.
#Region " Imports "

Imports System.Text
Imports DalleTro.Tools

Imports DalleTro.Windows.Forms

#End Region

Public Class frmLogin

#Region " Declarations "


#End Region

#Region " Constructor "

    Public Sub New()

        InitializeComponent()

        ' Puts each button's icon at the left edge and its caption at the right.
        btnLogin.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleLeft
        btnLogin.TextAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleRight

        btnExit.ImageAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleLeft
        btnExit.TextAlign = OpenNETCF.Drawing.ContentAlignment2.MiddleRight

    End Sub

#End Region

#Region " Methods "

    ''' <summary>
    ''' Clearing txtUser also fires txtUser_TextChanged, which clears the password again;
    ''' EnableButtons then runs on two empty fields, so Login and Exit both start disabled.
    ''' </summary>
    Friend Sub Proceed()

        Me.txtUser.Text = ""
        Me.txtPassword.Text = ""
        EnableButtons()
        If Not MAIN.ActiveWindow Is Me Then MAIN.ActiveWindow = Me
        Me.txtUser.Focus()

    End Sub

#End Region

#Region " Form "

    Private Sub frmLogin_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        DeviceUI.HideStartButton()
    End Sub

#End Region

#Region " txtUser "

    Private Sub txtUser_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUser.GotFocus
        Me.txtUser.SelectAll()
    End Sub

    ''' <summary>
    ''' The Down arrow reuses the Enter logic, because Keys.Return and Keys.Enter share the code 13;
    ''' focus only moves on when a user name has been typed.
    ''' </summary>
    Private Sub txtUser_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUser.KeyDown

        Select Case e.KeyCode

            ' weiteres Eingabefeld aufrufen  
            Case Keys.Down
                Me.txtUser_KeyPress(Me, New KeyPressEventArgs(Chr(Keys.Return)))
                e.Handled = True

            Case Else


        End Select

    End Sub

    Private Sub txtUser_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUser.KeyPress
        Select Case e.KeyChar

            Case Chr(Keys.Enter)
                If Me.txtUser.Text <> "" Then
                    Me.txtPassword.Focus()
                    e.Handled = True
                Else

                End If

            Case Else

        End Select
    End Sub

    ''' <summary>
    ''' Changing the user name throws away the password, so a password never carries over to a
    ''' different user; this clearing also fires txtPassword_TextChanged.
    ''' </summary>
    Private Sub txtUser_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUser.TextChanged
        Me.txtPassword.Text = ""
        Me.EnableButtons()
    End Sub

#End Region

#Region " txtPassword "

    Private Sub txtPassword_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPassword.GotFocus
        Me.txtPassword.SelectAll()
    End Sub

    ''' <summary>
    ''' The Up arrow always returns to the user field, whatever the password holds.
    ''' </summary>
    Private Sub txtPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPassword.KeyDown

        Select Case e.KeyCode

            ' weiteres Eingabefeld aufrufen  
            Case Keys.Up
                Me.txtUser.Focus()
                e.Handled = True

            Case Else


        End Select

    End Sub

    Private Sub txtPassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPassword.KeyPress
        Select Case e.KeyChar

            Case Chr(Keys.Enter)
                ' The Enabled check keeps Enter from logging in while EnableButtons has Login
                ' disabled.
                If Me.txtPassword.Text <> "" AndAlso Me.btnLogin.Enabled Then
                    ' alle Inputkontrollen OK
                    btnLogin_Click(Me, Nothing)
                Else
                    Exit Sub
                End If

            Case Else

        End Select
    End Sub

    Private Sub txtPassword_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPassword.TextChanged
        Me.EnableButtons()
    End Sub

#End Region

#Region " btnLogin "

    ''' <summary>
    ''' Login shows its own error dialogs; here a failure only returns focus to the password, and
    ''' its GotFocus handler selects the text so the next try overwrites it.
    ''' </summary>
    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click

        If Login() Then

            ' Dummy mode skips the version check and the location choice and goes straight to the
            ' menu.
            If MAIN.DummyValues Then
                ' aufrufen des entsprechenden menuscreens
                MAIN.frmMenu.Proceed()

            Else

                ' check for new version
                If MAIN.CheckVersion() Then
                    ' When CheckVersion returns True, the form stays on the login screen and no
                    ' further screen opens.
                    Exit Sub
                End If

                ' Standortauswahl; deren Weiter führt ins Menü
                MAIN.frmStandort.Proceed()

            End If

        Else
            Me.txtPassword.Focus()

        End If

    End Sub

#End Region

#Region " btnExit "

    ''' <summary>
    ''' Only reachable while EnableButtons has Exit enabled; after a Yes the status bar shows a
    ''' shutdown icon and text, and system components are re-enabled (the reverse of HideStartButton
    ''' in Activated) before the application exits.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click

        If DialogBox.Show(ML.GetTxt("Questions", "AppEnd", ""), DialogBox.BtnCombination.YesNo, _
            Icons.Question, Sounds.Question, ML.GetTxt("Questions", "AppEndCaption", ""), 0, Nothing) = Windows.Forms.DialogResult.Yes Then

            MAIN.pText.Icon = IconStorage.GetIcon(Icons.ShutDown, 16)
            MAIN.pText.Text = ML.GetTxt("frmLogin", "LosCon", "")
            DeviceUI.EnableSystemComponents()

            Application.Exit()

        End If

    End Sub

#End Region

#Region " Other "

    ''' <summary>
    ''' Comparisons are case-insensitive: user "admin" with password "Admin" upper-cases to
    ''' ADMIN/ADMIN and enables both buttons, and so does 9/9. Any other pair leaves Exit disabled
    ''' and enables Login only when both fields are non-empty, so "x" with an empty password
    ''' disables both.
    ''' </summary>
    Private Sub EnableButtons()

        If txtUser.Text.ToUpper = "9" And txtPassword.Text.ToUpper = "9" Then
            btnExit.Enabled = True
            btnLogin.Enabled = True
        ElseIf txtUser.Text.ToUpper = "ADMIN" And txtPassword.Text.ToUpper = "ADMIN" Then
            btnExit.Enabled = True
            btnLogin.Enabled = True
        Else
            btnLogin.Enabled = IIf(txtUser.Text = "" OrElse txtPassword.Text = "", False, True)
            btnExit.Enabled = False

        End If

    End Sub

#End Region

    ''' <summary>
    ''' A good reply must split on "|" into exactly five fields: OK, a colon-separated date and
    ''' time, user name, Mandant, and a values CSV. The CSV therefore cannot contain "|".
    ''' </summary>
    Private Function Login() As Boolean

        ' sends login data to the server and checks the reply
        ' returns true if login is ok

        Dim response As String

        If MAIN.DummyValues Then
            response = DummyLoginResp()
        Else
            response = MAIN.Scripter.ExecuteScriptRaw("BS00_LOGIN_GET_LOGIN", txtUser.Text & "|" & txtPassword.Text & "|" & _
                            MAIN.DeviceMAC & "|" & MAIN.Manufacturer & "|" & MAIN.DeviceIP, True)
        End If

        ' Per the existing note, an ERROR reply has already been shown to the user elsewhere, so
        ' no dialog is shown here.
        If response = "ERROR" Then
            ' Dialogfinished in remoteinterface
            Return False
        End If

        If response.StartsWith("NOK") Then
            DialogBox.Show(ML.GetTxt("Errors", "User", ""), DialogBox.BtnCombination.OkOnly, _
                                   Icons.Information, Sounds.Question, ML.GetTxt("Errors", "Caption", ""), 0, Nothing)
            Return False
        End If

        Dim responseArray() As String = response.Split(CChar("|"))
        Dim datetimes() As String

        If responseArray.Length <> 5 Then
            DialogBox.Show(ML.GetTxt("Errors", "BadScriptReply", "") & " (BS00_LOGIN_GET_LOGIN)", _
                        ML.GetTxt("Errors", "Caption", ""), 0, Nothing)
            Return False
        End If

        ' The OK status is compared in upper case, so "ok" is accepted too.
        If responseArray(0).ToUpper <> "OK" Then
            DialogBox.Show(ML.GetTxt("Errors", "BadScriptReply", "") & " (BS00_LOGIN_GET_LOGIN)", _
                        ML.GetTxt("Errors", "Caption", ""), 0, Nothing)
            Return False

        Else
            ' logon successful
            Try
                ' Six parts are read in order as year, month, day, hour, minute and second, and
                ' the device clock is set from them. Any other count leaves the clock unchanged;
                ' the dummy reply ends with ":" and splits into seven parts, so in dummy mode the
                ' clock is not set. Parse or range errors are swallowed, so a bad timestamp never
                ' blocks the login.
                datetimes = responseArray(1).Split(CChar(":"))
                If datetimes.Length = 6 Then
                    ' in this case seconds not included
                    Dim thisDate As New DateTime(CInt(datetimes(0)), CInt(datetimes(1)), _
                                             CInt(datetimes(2)), CInt(datetimes(3)), CInt(datetimes(4)), CInt(datetimes(5)))

                    TimeTool.SetDateTime(thisDate, False)

                End If
            Catch ex As Exception

            End Try

            ' UserID comes from what was typed, while the display name and Mandant come from the
            ' server reply.
            MAIN.UserID = txtUser.Text
            MAIN.UserName = responseArray(2)
            MAIN.Mandant = responseArray(3)
            LoadValues(responseArray(4))
            MAIN.pText.DefaultText = MAIN.UserName
            MAIN.pText.DefaultIcon = IconStorage.GetIcon(Icons.User, 16)
            MAIN.pText.Text = ML.GetTxt("frmLogin", "User", "") & " " & responseArray(2)
            MAIN.pText.Icon(7) = IconStorage.GetIcon(Icons.User, 16)

            Return True
        End If

    End Function

    ''' <summary>
    ''' Builds a reply in the same five-field layout that Login parses: status, timestamp, name, the
    ''' current MAIN.Mandant, and a small values CSV with a header row and two rows separated by
    ''' CrLf.
    ''' </summary>
    Private Function DummyLoginResp() As String
        ' simulates a positive response from the server

        Dim sb As New StringBuilder
        Dim thisDate As DateTime

        sb.Append("OK|")
        thisDate = Now
        sb.Append(thisDate.Year.ToString)
        sb.Append(":")
        sb.Append(thisDate.Month.ToString)
        sb.Append(":")
        sb.Append(thisDate.Day.ToString)
        sb.Append(":")
        sb.Append(thisDate.Hour.ToString)
        sb.Append(":")
        sb.Append(thisDate.Minute.ToString)
        sb.Append(":")
        sb.Append(thisDate.Second.ToString)
        sb.Append(":|")
        sb.Append("Administrator|")
        sb.Append(MAIN.Mandant & "|")
        sb.Append("Key;ID;Name;Sort")
        sb.Append(ControlChars.CrLf)
        sb.Append("Printer;KKX1;Kommi Xerox 210;0")
        sb.Append(ControlChars.CrLf)
        sb.Append("Printer;KWX3;Wareneingang Xerox 220;1")

        DummyLoginResp = sb.ToString

    End Function

    Private Sub SaveConfig(ByVal ConfigCSV As String)
        Try
            If ConfigCSV = "" Then Exit Sub
            Dim dt As DataTable = MAIN.ConvertCSV(ConfigCSV, Nothing)
            If dt Is Nothing Then Exit Sub
            If dt.Columns.Count <> 3 Then Exit Sub

            ' dt enthält 3 columns mit den werten "Name", "Value", "Section"

            For Each dr As DataRow In dt.Rows
                MAIN.Cfg(CStr(dr("Name")), CStr(dr("Section"))) = CStr(dr("Value"))
            Next

            ' jetzt werden variable aus cfg gelesen, die zur laufzeit öfter
            ' gebraucht werden:

            MAIN.ServerWatcher.IP = MAIN.IP
            MAIN.Scripter.URL = MAIN.URL

            ' jetzt dateifile speichern
            MAIN.Cfg.Save()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rows are cleared before ConvertCSV fills MAIN.Data.Values, so values from an earlier login
    ''' do not pile up. An empty CSV returns early and leaves the old rows in place, and any
    ''' exception is swallowed.
    ''' </summary>
    Private Sub LoadValues(ByVal CSV As String)
        ' writes values in dataset
        Try
            If CSV = "" Then Exit Sub
            If CSV Is Nothing Then Exit Sub


            MAIN.Data.Values.Rows.Clear()


            MAIN.ConvertCSV(CSV, MAIN.Data.Values)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub SaveUserGroups(ByVal CsvData As String)
        If CsvData Is Nothing Then Exit Sub
        If CsvData = "" Then Exit Sub

        Dim dt As DataTable = MAIN.ConvertCSV(CsvData, Nothing)

        If dt Is Nothing Then Exit Sub

        MAIN.UserGroups.Clear()
        For Each dr As DataRow In dt.Rows
            ' values = gruppe, section
            MAIN.UserGroups.Add(dr(0))
        Next

    End Sub

End Class
