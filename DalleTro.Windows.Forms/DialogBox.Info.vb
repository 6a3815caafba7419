' Lays out, shows and closes the shared dialog form. ShowMe measures the title, icon, prompt and
' button areas, sizes the form and centres it on the primary screen, then stores the areas in
' shared fields for MyForm_Paint and ButtonsArea.AddButtons. It adds the buttons and blocks in
' ShowDialog until Button_Click records the clicked button's index and caption and closes the
' form. Btn_KeyDown and MyForm_GotFocus move focus among the buttons held in alButtons.
' RetrieveSound and GetButtons turn enum values into sound bytes read from embedded resources and
' into ordered button captions.
Imports System.Drawing
Imports System.Reflection.Assembly
Imports System.Reflection
Imports DalleTro.Drawing

Partial Public Class DialogBox
    ''' <summary>
    ''' Shared layout of the current dialog, written by ShowMe just before showing and read by
    ''' MyForm_Paint and ButtonsArea.AddButtons.
    ''' </summary>
    Private Shared areaT As TitleArea, areaI As IconArea, areaP As TextArea, areaB As ButtonsArea, ctrlCustom As Control
    Private Shared DialRes As DialogResult
    Private Shared bIsDiplayed As Boolean, iDefaultButton As Integer
    ''' <summary>
    ''' Caption of the last clicked button, set in Button_Click and compared by
    ''' BtnsText.GetDialogResult.
    ''' </summary>
    Friend Shared ResultButtonText As String
    ''' <summary>
    ''' Buttons of the current dialog in left-to-right order; a button's position in this list is
    ''' the index that Button_Click returns.
    ''' </summary>
    Friend Shared alButtons As List(Of Btn)

    Private Shared Function ShowMe(ByVal Prompt As String, ByVal Buttons As String(), ByVal Icon As System.Drawing.Icon, ByVal Sound() As Byte, ByVal Title As String, Optional ByVal DefaultButton As Integer = 0, Optional ByVal CustomControl As Control = Nothing) As DialogResult
        ' The check runs before the reentrancy flag is set, so throwing here leaves the displayed
        ' state unchanged.
        If Buttons.Length > 3 Then
            Throw New NotSupportedException("There are only maximum 3 buttons allowed in Compact Framework edition")
        End If
        ' Guards against nesting: while a dialog is open, further calls return DialogResult.None
        ' at once without showing anything.
        If bIsDiplayed Then Return DialogResult.None Else bIsDiplayed = True
        ' At most two attempts; the second attempt runs only if the first hit a disposed form and
        ' the catch cleared MyForm.
        For i As Integer = 1 To 2
            If MyForm Is Nothing Then
                MyForm = New Form
                With MyForm
                    .FormBorderStyle = FormBorderStyle.None
                    .ControlBox = False
                    .WindowState = FormWindowState.Normal
                    .StartPosition = FormStartPosition.Manual 'else the desktop ignores the Location set below
                End With
                AddHandler MyForm.Paint, AddressOf MyForm_Paint
                AddHandler MyForm.Activated, AddressOf MyForm_Activated
                AddHandler MyForm.GotFocus, AddressOf MyForm_GotFocus
                ' Graph is taken from the form once and reused for all later measurements, until
                ' the form is recreated.
                Graph = MyForm.CreateGraphics
            End If

            Try
                iDefaultButton = DefaultButton
                ' These locals shadow the shared fields of the same names; they are published to
                ' DialogBox.areaT and the other fields only after layout is final.
                Dim areaT As New TitleArea(Title, Graph, fntTitle)
                Dim areaI As New IconArea(Icon)
                Dim areaP As New TextArea(Prompt, Graph, fntPrompt)
                Dim areaB As New ButtonsArea(Buttons, Graph, fntButtons)

                ' Width is the largest of title, icon plus prompt, and button row, capped at
                ' screen width minus 20; on a 240 pixel screen the cap is 220.
                Dim iWidth As Integer = areaT.TotalSize.Width
                If iWidth < areaI.TotalSize.Width + areaP.TotalSize.Width Then iWidth = areaI.TotalSize.Width + areaP.TotalSize.Width
                If iWidth < areaB.TotalSize.Width Then iWidth = areaB.TotalSize.Width
                If iWidth > Screen.PrimaryScreen.Bounds.Size.Width - 20 Then iWidth = Screen.PrimaryScreen.Bounds.Size.Width - 20
                If areaT.TotalSize.Width > iWidth Then areaT.Recalculate(New Size(iWidth, 0))
                ' Re-fits only the prompt that overflows; with a width of 220 and an icon area 42
                ' wide, the prompt gets 220 - 42 - 7 - 10 = 161 pixels.
                If areaP.TotalSize.Width + areaI.TotalSize.Width > iWidth Then areaP.Recalculate(New Size(iWidth - areaI.TotalSize.Width - 7 - iTotalPadding, 0))

                Dim sizeTotal As New Size(0, 0), sizeCustom As Size, iIconHeight As Integer
                If CustomControl IsNot Nothing Then sizeCustom = CustomControl.Size
                iIconHeight = areaI.TotalSize.Height
                ' The result is the larger of icon and prompt height, e.g. icon 44 and prompt 60
                ' give 60; AddButtons places the buttons below this same band.
                If areaP.TotalSize.Height > areaI.TotalSize.Height Then iIconHeight += areaP.TotalSize.Height - areaI.TotalSize.Height

                sizeTotal.Width = iWidth
                If sizeTotal.Width < areaT.TotalSize.Width Then sizeTotal.Width = areaT.TotalSize.Width
                ' The form is at least the computed width, so the custom control fits, and wider only
                ' where an area still needs more after re-fitting.
                If sizeTotal.Width < areaI.TotalSize.Width + areaP.TotalSize.Width Then
                    sizeTotal.Width = areaI.TotalSize.Width + areaP.TotalSize.Width
                End If
                If sizeTotal.Width < areaB.TotalSize.Width Then sizeTotal.Width = areaB.TotalSize.Width

                ' Height stacks title, icon or prompt band, custom control and button row, in the
                ' same order AddButtons uses to place the buttons.
                sizeTotal.Height = areaT.TotalSize.Height
                sizeTotal.Height += iIconHeight
                sizeTotal.Height += sizeCustom.Height
                sizeTotal.Height += areaB.TotalSize.Height

                DialogBox.areaT = areaT
                DialogBox.areaI = areaI
                DialogBox.areaP = areaP
                DialogBox.areaB = areaB
                ctrlCustom = CustomControl

                ' Removes the previous dialog's buttons and custom control before the form is
                ' reused.
                MyForm.Controls.Clear()
                MyForm.Size = sizeTotal
                MyForm.Location = New Point((Screen.PrimaryScreen.Bounds.Size.Width - MyForm.Size.Width) / 2, _
                                            (Screen.PrimaryScreen.Bounds.Size.Height - MyForm.Size.Height) / 2)

                If CustomControl IsNot Nothing Then
                    With CustomControl
                        .Width = iWidth - 2
                        .Parent = MyForm
                        .Left = 1
                        .Top = areaT.TotalSize.Height + iIconHeight
                    End With
                End If
                ' Runs after the shared areas, ctrlCustom and the form size are set, because
                ' AddButtons reads all of them to place the buttons.
                areaB.AddButtons(MyForm)
                If Sound IsNot Nothing Then SoundPlayer.Play(Sound)
                MyForm.Text = Title
                iDefaultButton = DefaultButton
                tmrBringToFront.Enabled = True
                ' Blocks until Button_Click closes the form; the timer and the displayed flag are
                ' reset only on this normal path.
                MyForm.ShowDialog()
                tmrBringToFront.Enabled = False
                bIsDiplayed = False

                ' DialRes holds the index stored by Button_Click, which the String() overloads
                ' return as an Integer.
                Return DialRes

            Catch oEx As ObjectDisposedException
                ' Drops the cached form reference, so the second pass creates a new form.
                MyForm = Nothing
            End Try
        Next

        bIsDiplayed = False
        Return DialogResult.None
    End Function
    Private Shared Function RetrieveStream(ByVal FileName As String) As System.IO.Stream
        Dim caller As Assembly = GetExecutingAssembly
        ' Looks up the embedded resource named after the assembly's simple name, a dot and
        ' FileName.
        Return caller.GetManifestResourceStream(caller.GetName.Name & "." & FileName)
    End Function
    ''' <summary>
    ''' Sounds.None returns Nothing, so ShowMe plays nothing; every other member selects one
    ''' embedded wave file that is read whole into a byte array.
    ''' </summary>
    Private Shared Function RetrieveSound(ByVal Sound As Sounds) As Byte()
        Dim sSoundFileName As String = ""
        Select Case Sound
            Case Sounds.None : Return Nothing
            Case Sounds.Cash : sSoundFileName = "Cash.wav"
            Case Sounds.Chimes : sSoundFileName = "Chime.wav"
            Case Sounds.Err : sSoundFileName = "Chord.wav"
            Case Sounds.Explosion : sSoundFileName = "Explosion.wav"
            Case Sounds.Glass : sSoundFileName = "Glass.wav"
            Case Sounds.Information : sSoundFileName = "Ding.wav"
            Case Sounds.Mail : sSoundFileName = "Mail.wav"
            Case Sounds.Question : sSoundFileName = "Question.wav"
            Case Sounds.RingIn : sSoundFileName = "Ringin.wav"
            Case Sounds.RingOut : sSoundFileName = "Ringout.wav"
            Case Sounds.TrippleBeep : sSoundFileName = "TrippleBeep.wav"
            Case Sounds.Warning : sSoundFileName = "Wrn.wav"
            Case Sounds.Xylophone : sSoundFileName = "Xylophone.wav"
        End Select
        Using Reader As New System.IO.BinaryReader(RetrieveStream(sSoundFileName))
            Return Reader.ReadBytes(Reader.BaseStream.Length)
        End Using
    End Function
    ''' <summary>
    ''' The first pass counts the set flags, starting from -1 so that Result(i) has exactly one slot
    ''' per flag. For example, Yes Or No (96) gives i = 1, which makes a two-element array.
    ''' </summary>
    Private Shared Function GetButtons(ByVal Buttons As Buttons) As String()
        Dim i As Integer = -1
        If (Buttons And Buttons.Abort) = 4 Then i += 1
        If (Buttons And Buttons.Cancel) = 2 Then i += 1
        If (Buttons And Buttons.Ignore) = 16 Then i += 1
        If (Buttons And Buttons.No) = 64 Then i += 1
        If (Buttons And Buttons.OK) = 1 Then i += 1
        If (Buttons And Buttons.Retry) = 8 Then i += 1
        If (Buttons And Buttons.Yes) = 32 Then i += 1

        Dim Result(i) As String : i = 0

        ' The fill order fixes the captions from left to right: OK, Yes, Abort, Retry, Ignore, No,
        ' Cancel, whatever order the flags were combined in.
        If (Buttons And Buttons.OK) = 1 Then
            Result(i) = BtnText.OK : i += 1
        End If
        If (Buttons And Buttons.Yes) = 32 Then
            Result(i) = BtnText.Yes : i += 1
        End If
        If (Buttons And Buttons.Abort) = 4 Then
            Result(i) = BtnText.Abort : i += 1
        End If
        If (Buttons And Buttons.Retry) = 8 Then
            Result(i) = BtnText.Retry : i += 1
        End If
        If (Buttons And Buttons.Ignore) = 16 Then
            Result(i) = BtnText.Ignore : i += 1
        End If
        If (Buttons And Buttons.No) = 64 Then
            Result(i) = BtnText.No : i += 1
        End If
        If (Buttons And Buttons.Cancel) = 2 Then
            Result(i) = BtnText.Cancel : i += 1
        End If

        Return Result
    End Function
    Friend Shared Sub Button_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Stores the clicked button's position in alButtons as the result, and its caption for the
        ' enum-based Show overloads, then closes the form to end ShowDialog.
        DialRes = alButtons.IndexOf(sender)
        ResultButtonText = CType(sender, Btn).Text
        MyForm.Close()
    End Sub

    ''' <summary>
    ''' Arrow keys and Tab move focus with wrap-around; with three buttons, Right on index 2 gives
    ''' 3, which wraps to 0, and Left on index 0 wraps to 2.
    ''' </summary>
    Private Shared Sub Btn_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Dim Direction As Integer
        If alButtons.Count > 0 Then
            Select Case e.KeyCode
                Case Keys.Up, Keys.Left : Direction = -1
                Case Keys.Down, Keys.Right, Keys.Tab : Direction = 1
            End Select
            If Direction <> 0 Then
                Dim NewIndex As Integer = alButtons.IndexOf(sender) + Direction
                Select Case NewIndex
                    Case Is > alButtons.Count - 1 : NewIndex = 0
                    Case Is < 0 : NewIndex = alButtons.Count - 1
                End Select
                alButtons(NewIndex).Focus()
                ' Marks the key as handled so the key is not processed again after focus has
                ' moved.
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' When the form itself receives focus and no button has it, focus passes to the default
    ''' button; an out-of-range DefaultButton falls back to the first button.
    ''' </summary>
    Private Shared Sub MyForm_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        If MyForm.Visible Then
            Dim GotFocus As Boolean = False
            For Each BtnCntl As Btn In alButtons
                If BtnCntl.Focused Then GotFocus = True
            Next
            If Not GotFocus Then
                If iDefaultButton >= 0 And iDefaultButton <= alButtons.Count - 1 Then
                    alButtons.Item(iDefaultButton).Focus()
                Else
                    alButtons.Item(0).Focus()
                End If
            End If
        End If
    End Sub
End Class
