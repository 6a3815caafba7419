' Draws and drives a borderless, owner-painted message dialog built on one shared Form. The public
' Show overloads pick button captions, an icon and a sound, then pass them to ShowMe, which blocks
' until a button closes the form. The String() overloads return ShowMe's value, the zero-based
' index of the clicked button. The two prompt-only overloads always return OK, and the rest map
' the clicked caption in ResultButtonText through BtnText.GetDialogResult. MyForm_Paint draws the
' border, title bar, icon and prompt from the shared areaT, areaI and areaP objects, which ShowMe
' must fill before the form is shown. Btn is the custom-drawn button whose Click and KeyDown
' events the layout code wires to the dialog's handlers.
Imports System.Drawing
Imports System.Reflection.Assembly

Partial Public Class DialogBox
    ''' <summary>
    ''' Extra horizontal margin that ShowMe subtracts, together with the 7 pixel prompt indent, when
    ''' it re-fits the prompt to a capped form width.
    ''' </summary>
    Const iTotalPadding As Integer = 10
    ''' <summary>
    ''' Shared by every dialog: ShowMe passes these fonts to the area objects for measuring, while
    ''' MyForm_Paint and Btn draw with them, so a change affects the layout of the next dialog
    ''' shown.
    ''' </summary>
    Private Shared fntPrompt, fntButtons, fntTitle As Font, bFullScreen As Boolean
    Private Shared brushBlack, brushTitleFore, brushTitleBack As SolidBrush
    Private Shared penBlack As Pen, BtnText As BtnsText
    ''' <summary>
    ''' One form is reused for every dialog, and Graph is created from it once for text measurement
    ''' during layout; ShowMe replaces both when it finds the form disposed.
    ''' </summary>
    Private Shared MyForm As Form, Graph As Graphics

    Public Shared Property PromptFont() As Font
        Get
            Return fntPrompt
        End Get
        Set(ByVal value As Font)
            fntPrompt = value
        End Set
    End Property
    Public Shared Property ButtonsFont() As Font
        Get
            Return fntButtons
        End Get
        Set(ByVal value As Font)
            fntButtons = value
        End Set
    End Property
    Public Shared Property TitleFont() As Font
        Get
            Return fntTitle
        End Get
        Set(ByVal value As Font)
            fntTitle = value
        End Set
    End Property
    ''' <summary>
    ''' Read each time the dialog form is activated, so setting it between dialogs takes effect on
    ''' the next activation.
    ''' </summary>
    Public Shared Property FullScreen() As Boolean
        Get
            Return bFullScreen
        End Get
        Set(ByVal value As Boolean)
            bFullScreen = value
        End Set
    End Property

    ''' <summary>
    ''' Styles selects a preset: Err, Information and Warning give a single OK button, Question
    ''' gives Yes then No, and None gives OK with no sound or icon.
    ''' </summary>
    Public Shared Function Show(ByVal Prompt As String, Optional ByVal Style As Styles = Styles.None, Optional ByVal Title As String = "", Optional ByVal DefaultButton As Integer = 0, Optional ByRef CustomControl As Control = Nothing) As DialogResult
        Dim sBtns() As String, icoIcon As System.Drawing.Icon, iSound() As Byte

        Select Case Style
            Case Styles.Err
                sBtns = GetButtons(Buttons.OK)
                iSound = RetrieveSound(Sounds.Err)
                icoIcon = IconStorage.GetIcon(Icons.Critical, 32)
            Case Styles.Information
                sBtns = GetButtons(Buttons.OK)
                iSound = RetrieveSound(Sounds.Information)
                icoIcon = IconStorage.GetIcon(Icons.Information, 32)
            Case Styles.None
                sBtns = GetButtons(Buttons.OK)
                'No sound or icon
            Case Styles.Question
                sBtns = GetButtons(Buttons.Yes Or Buttons.No)
                iSound = RetrieveSound(Sounds.Question)
                icoIcon = IconStorage.GetIcon(Icons.Question, 32)
            Case Styles.Warning
                sBtns = GetButtons(Buttons.OK)
                iSound = RetrieveSound(Sounds.Warning)
                icoIcon = IconStorage.GetIcon(Icons.Warning, 32)
        End Select

        Dim BtnClicked As Integer = ShowMe(Prompt, sBtns, icoIcon, iSound, Title, DefaultButton, CustomControl)

        ' By the time ShowMe returns, Button_Click has stored the clicked caption, which
        ' GetDialogResult maps back to a DialogResult.
        Return BtnText.GetDialogResult
    End Function
    Public Shared Function Show(ByVal Prompt As String, ByVal Buttons As BtnCombination, ByVal Icon As Icons, ByVal Sound As Sounds, ByVal Title As String, Optional ByVal DefaultButton As Integer = 0, Optional ByRef CustomControl As Control = Nothing) As DialogResult
        Dim iBtnClicked As Integer = ShowMe(Prompt, GetButtons(Buttons), IconStorage.GetIcon(Icon, 32), RetrieveSound(Sound), Title, DefaultButton, CustomControl)

        Return BtnText.GetDialogResult
    End Function
    Public Shared Function Show(ByVal Prompt As String, ByVal Buttons As Buttons, ByVal Icon As Icons, ByVal Sound As Sounds, ByVal Title As String, Optional ByVal DefaultButton As Integer = 0, Optional ByRef CustomControl As Control = Nothing) As DialogResult
        Dim iBtnClicked As Integer = ShowMe(Prompt, GetButtons(Buttons), IconStorage.GetIcon(Icon, 32), RetrieveSound(Sound), Title, DefaultButton, CustomControl)

        Return BtnText.GetDialogResult
    End Function
    Public Shared Function Show(ByVal Prompt As String, ByVal Buttons As Buttons, ByVal Icon As System.Drawing.Icon, ByVal Sound As Sounds, ByVal Title As String, Optional ByVal DefaultButton As Integer = 0, Optional ByRef CustomControl As Control = Nothing) As DialogResult
        Dim iBtnClicked As Integer = ShowMe(Prompt, GetButtons(Buttons), Icon, RetrieveSound(Sound), Title, DefaultButton, CustomControl)

        Return BtnText.GetDialogResult
    End Function
    ''' <summary>
    ''' Returns the zero-based index of the clicked button within Buttons, so a click on the second
    ''' caption returns 1; ShowMe throws NotSupportedException for more than three captions.
    ''' </summary>
    Public Shared Function Show(ByVal Prompt As String, ByVal Buttons As String(), ByVal Icon As Icons, ByVal Sound As Sounds, ByVal Title As String, Optional ByVal DefaultButton As Integer = 0, Optional ByRef CustomControl As Control = Nothing) As Integer
        If Buttons Is Nothing Then
            Throw New NullReferenceException("Buttons() array must specify at least one String reference (button text)")
        End If

        Return ShowMe(Prompt, Buttons, IconStorage.GetIcon(Icon, 32), RetrieveSound(Sound), Title, DefaultButton, CustomControl)
    End Function

    Public Shared Function Show(ByVal Prompt As String, ByVal Buttons As Buttons, ByVal Icon As Icons, ByVal Sound() As Byte, ByVal Title As String, Optional ByVal DefaultButton As Integer = 0, Optional ByRef CustomControl As Control = Nothing) As DialogResult
        Dim iBtnClicked As Integer = ShowMe(Prompt, GetButtons(Buttons), IconStorage.GetIcon(Icon, 32), Sound, Title, DefaultButton, CustomControl)

        Return BtnText.GetDialogResult
    End Function
    Public Shared Function Show(ByVal Prompt As String, ByVal Buttons As String(), ByVal Icon As Icon, ByVal Sound() As Byte, ByVal Title As String, Optional ByVal DefaultButton As Integer = 0, Optional ByRef CustomControl As Control = Nothing) As Integer
        If Buttons Is Nothing Then
            Throw New NullReferenceException("Buttons() array must specify at least one String reference (button text)")
        End If

        Return ShowMe(Prompt, Buttons, Icon, Sound, Title, DefaultButton, CustomControl)
    End Function

    ''' <summary>
    ''' The result is always OK whatever happens, since only an OK button is offered; the icon and
    ''' sound are fixed to the Information preset.
    ''' </summary>
    Public Shared Function Show(ByVal Prompt As String, ByVal Title As String, Optional ByVal DefaultButton As Integer = 0, Optional ByRef CustomControl As Control = Nothing) As DialogResult
        ShowMe(Prompt, New String() {BtnText.OK}, IconStorage.GetIcon(Icons.Information, 32), RetrieveSound(Sounds.Information), Title, DefaultButton, CustomControl)
        Return System.Windows.Forms.DialogResult.OK
    End Function
    Public Shared Function Show(ByVal Prompt As String, Optional ByVal DefaultButton As Integer = 0, Optional ByRef CustomControl As Control = Nothing) As DialogResult
        ShowMe(Prompt, New String() {BtnText.OK}, IconStorage.GetIcon(Icons.Information, 32), RetrieveSound(Sounds.Information), "Info", DefaultButton, CustomControl)
        Return System.Windows.Forms.DialogResult.OK
    End Function

    ''' <summary>
    ''' Draws the frame, the title bar, the icon and the prompt using the layout stored by ShowMe;
    ''' TitlePos is reused as a running vertical offset.
    ''' </summary>
    Private Shared Sub MyForm_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim TitlePos As Integer = 0, IconRight As Integer = 0

        ' One pixel border on the form edge; ShowMe places a custom control at Left 1 with width
        ' reduced by 2 so it stays inside this frame.
        e.Graphics.DrawRectangle(penBlack, 0, 0, MyForm.Width - 1, MyForm.Height - 1)

        With areaT
            ' The title bar spans the inner width and is as tall as the title area, which is zero
            ' when the title is empty.
            e.Graphics.FillRectangle(brushTitleBack, 1, 1, MyForm.Width - 2, .TotalSize.Height)
            e.Graphics.DrawString(.Text, fntTitle, brushTitleFore, 4, 4)
            TitlePos = .TotalSize.Height
        End With

        With areaI
            If .Icon IsNot Nothing Then
                e.Graphics.DrawIcon(.Icon, 10, 7 + TitlePos)
                IconRight = .TotalSize.Width
                TitlePos += .TotalSize.Height
            End If
        End With

        ' Removing the title height leaves TitlePos at the icon height, or at zero when there is
        ' no icon.
        TitlePos -= areaT.TotalSize.Height
        With areaP
            ' The 7 pixel gap puts the prompt just right of the icon, or 7 pixels from the left
            ' edge when there is no icon.
            IconRight += 7
            If .TotalSize.Height > TitlePos Then
                TitlePos = .TotalSize.Height
            End If
            ' Centres the measured prompt text vertically in the band taller of icon and prompt
            ' area; for example, an icon height of 44 and a text height of 18 give (44 - 18) / 2 =
            ' 13 below the title bar.
            TitlePos -= e.Graphics.MeasureString(.Text, PromptFont).Height
            TitlePos /= 2
            Dim TextArea As New RectangleF(IconRight, TitlePos + areaT.TotalSize.Height, .ExactSize.Width, .ExactSize.Height)
            e.Graphics.DrawString(.Text, PromptFont, brushBlack, TextArea)
        End With
    End Sub
    ''' <summary>
    ''' Runs on every activation, so with FullScreen set, HideStartButton is called again whenever
    ''' the dialog regains activation.
    ''' </summary>
    Private Shared Sub MyForm_Activated(ByVal sender As Object, ByVal e As System.EventArgs)
        If bFullScreen Then
            DeviceUI.HideStartButton()
        End If
    End Sub
    Private Shared WithEvents tmrBringToFront As Timer
    ''' <summary>
    ''' The timer is enabled only while ShowMe is inside ShowDialog; each tick raises the form
    ''' again, but only while a dialog is marked as displayed.
    ''' </summary>
    Private Shared Sub tmrBringToFront_Tick(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles tmrBringToFront.Tick
        If bIsDiplayed Then
            MyForm.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Owner-drawn button: a black filled face with white text while pressed, otherwise an outline
    ''' that doubles when focused, with text centred in both cases.
    ''' </summary>
    Friend Class Btn : Inherits Control
        Private penBorder As New Pen(SystemColors.ControlText)
        Private brushBlack As New SolidBrush(Color.Black)
        Private brushWhite As New SolidBrush(Color.White)
        Private MouseIsDown As Boolean = False
        Sub New()
            Me.BackColor = SystemColors.Control
            ' No tab stop, so the shown dialog takes the focus itself and MyForm_GotFocus focuses the
            ' default button.
            Me.TabStop = False
        End Sub
        ''' <summary>
        ''' The inner second rectangle is the only focus cue, which is why GotFocus and LostFocus
        ''' force a repaint.
        ''' </summary>
        Private Sub Me_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
            With e.Graphics
                If MouseIsDown Then
                    .FillRectangle(brushBlack, 0, 0, Me.Width - 1, Me.Height - 1)
                Else
                    .DrawRectangle(penBorder, 0, 0, Me.Width - 1, Me.Height - 1)
                    If Me.Focused Then
                        .DrawRectangle(penBorder, 1, 1, Me.Width - 3, Me.Height - 3)
                    End If
                End If
                Dim brushText As SolidBrush = IIf(MouseIsDown, brushWhite, brushBlack)
                ' Centres the caption from its measured size; for example, a 60 pixel wide button
                ' with 30 pixel wide text starts the text at x = 15.
                Dim TextPos As New Point((Me.Width - .MeasureString(Me.Text, fntButtons).Width) / 2, _
                                         (Me.Height - .MeasureString(Me.Text, fntButtons).Height) / 2)
                .DrawString(Me.Text, fntButtons, brushText, TextPos.X, TextPos.Y)
            End With
        End Sub
        ''' <summary>
        ''' Refresh repaints immediately, so the inverted pressed look appears before the click is
        ''' processed.
        ''' </summary>
        Private Sub Btn_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
            Me.MouseIsDown = True
            Me.Refresh()
        End Sub
        Private Sub Btn_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
            Me.MouseIsDown = False
            Me.Refresh()
        End Sub
        Private Sub Btn_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
            Me.Refresh()
        End Sub
        Private Sub Btn_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LostFocus
            If Me.Visible Then Me.Refresh()
        End Sub
        ''' <summary>
        ''' Enter on a focused button raises Click, so keyboard users reach Button_Click just as
        ''' with a tap.
        ''' </summary>
        Private Sub Btn_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
            If e.KeyChar = ChrW(Keys.Return) Then
                Me.OnClick(New EventArgs)
            End If
        End Sub
    End Class
End Class
