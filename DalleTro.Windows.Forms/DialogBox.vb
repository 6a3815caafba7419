'MsgBox replacement for Compact Framework
Partial Public Class DialogBox
    ''' <summary>
    ''' Each member is a bitwise union of Buttons flags, so it converts directly for GetButtons;
    ''' YesNoCancel is 32 Or 64 Or 2 = 98, which yields Yes, No, Cancel.
    ''' </summary>
    Public Enum BtnCombination
        OkOnly = Buttons.OK
        OkCancel = Buttons.OK Or Buttons.Cancel
        AbortRetryIgnore = Buttons.Abort Or Buttons.Retry Or Buttons.Ignore
        YesNoCancel = Buttons.Yes Or Buttons.No Or Buttons.Cancel
        YesNo = Buttons.Yes Or Buttons.No
        RetryCancel = Buttons.Retry Or Buttons.Cancel
    End Enum
    ''' <summary>
    ''' Each flag is a distinct power of two, and GetButtons tests each masked bit against these
    ''' literal values, so a value changed here must also change there.
    ''' </summary>
    <Flags()> _
    Public Enum Buttons
        OK = 1
        Cancel = 2
        Abort = 4
        Retry = 8
        Ignore = 16
        Yes = 32
        No = 64
    End Enum
    Public Enum Styles
        None = 0
        [Err] = 1
        Information = 2
        Question = 3
        Warning = 4
    End Enum
    ''' <summary>
    ''' Captions for the standard buttons; GetButtons writes them onto the buttons and
    ''' GetDialogResult reads them back to identify the click.
    ''' </summary>
    Private Structure BtnsText
        Friend OK As String
        Friend Cancel As String
        Friend Abort As String
        Friend Retry As String
        Friend Ignore As String
        Friend Yes As String
        Friend No As String

        Friend Sub New(ByVal OK As String, _
                       ByVal Cancel As String, _
                       ByVal Abort As String, _
                       ByVal Retry As String, _
                       ByVal Ignore As String, _
                       ByVal Yes As String, _
                       ByVal No As String)
            Me.OK = OK
            Me.Cancel = Cancel
            Me.Abort = Abort
            Me.Retry = Retry
            Me.Ignore = Ignore
            Me.Yes = Yes
            Me.No = No
        End Sub

        ''' <summary>
        ''' Compares the stored caption against each field in turn, and the first match wins. If two
        ''' captions were equal, the earlier case is returned, and a caption matching none, such as
        ''' one from a String() overload, gives None.
        ''' </summary>
        Friend Function GetDialogResult() As DialogResult
            Select Case ResultButtonText
                Case OK : Return System.Windows.Forms.DialogResult.OK
                Case Cancel : Return System.Windows.Forms.DialogResult.Cancel
                Case Abort : Return System.Windows.Forms.DialogResult.Abort
                Case Retry : Return System.Windows.Forms.DialogResult.Retry
                Case Ignore : Return System.Windows.Forms.DialogResult.Ignore
                Case Yes : Return System.Windows.Forms.DialogResult.Yes
                Case No : Return System.Windows.Forms.DialogResult.No
            End Select
            Return System.Windows.Forms.DialogResult.None
        End Function
    End Structure
    ''' <summary>
    ''' Base of the layout blocks: TotalSize is the padded footprint that ShowMe and AddButtons sum
    ''' and compare, while ExactSize is the content size MyForm_Paint uses for the prompt rectangle.
    ''' </summary>
    Private MustInherit Class Area
        Protected sizeExact, sizeTotal As Size
        Friend MustOverride Function Recalculate() As Size
        ''' <summary>
        ''' The MaxSize overload is how ShowMe narrows an area to the capped form width; areas that
        ''' do not depend on width ignore it.
        ''' </summary>
        Friend MustOverride Function Recalculate(ByVal MaxSize As Size) As Size
        Friend ReadOnly Property ExactSize() As Size
            Get
                Return Me.sizeExact
            End Get
        End Property
        Friend ReadOnly Property TotalSize() As Size
            Get
                Return Me.sizeTotal
            End Get
        End Property
    End Class
    Partial Private Class TitleArea : Inherits Area
        Friend Const iSpaceOnTop As Integer = 3, iSpaceOnBottom As Integer = 3, _
                     iSpaceOnLeft As Integer = 3, iSpaceOnRight As Integer = 3
        Private fntMain As Font, sizeZero As Size, sText As String, Graphics As Graphics

        ''' <summary>
        ''' Missing or empty text collapses the area to zero size, so no title bar height is
        ''' reserved. Otherwise the title is cut to MaxSize.Width with a trailing "..." and the
        ''' sizes are recomputed.
        ''' </summary>
        Friend Overrides Function Recalculate(ByVal MaxSize As Size) As Size
            If sText Is Nothing OrElse sText.Length = 0 Then
                Me.sizeExact = Me.sizeZero
                Me.sizeTotal = Me.sizeZero
            Else
                Me.sText = DalleTro.Drawing.GraphicsCalculator.GetTextToLength(Me.Text, MaxSize.Width, Me.Graphics, Me.fntMain, False, True, "...")
                Me.Recalculate()
            End If
        End Function

        Friend Property Text() As String
            Get
                Return Me.sText
            End Get
            Set(ByVal value As String)
                ' Only the first line is kept, with carriage returns removed, so "Saved" followed
                ' by CR LF and "Details" becomes "Saved"; Nothing is treated as an empty title.
                If value Is Nothing Then value = ""
                For Each TextLine As String In value.Split(New Char() {vbLf})
                    value = TextLine.Replace(vbCr, "")
                    Exit For 'Only first value
                Next
                Me.sText = value
                Me.Recalculate()
            End Set
        End Property
    End Class
    Partial Private Class IconArea : Inherits Area
        ''' <summary>
        ''' The left and top spacing match where MyForm_Paint draws the icon: 10 pixels in, and 7
        ''' pixels below the title bar.
        ''' </summary>
        Friend Const iSpaceOnLeft As Integer = 10, iSpaceOnRight As Integer = 0, _
                     iSpaceOnTop As Integer = 7, iSpaceOnBottom As Integer = 5
        Private sizeZero As Size, myIcon As Icon
        ''' <summary>
        ''' The icon's size is fixed, so the width limit has no effect on it.
        ''' </summary>
        Friend Overloads Overrides Function Recalculate(ByVal MaxSize As Size) As Size
            'Not affected by maximum size
        End Function
        Friend Property Icon() As Icon
            Get
                Return Me.myIcon
            End Get
            Set(ByVal value As Icon)
                Me.myIcon = value
                Me.Recalculate()
            End Set
        End Property
    End Class
    Partial Private Class TextArea : Inherits Area
        ''' <summary>
        ''' The left spacing of 7 matches the gap that MyForm_Paint adds after the icon width.
        ''' </summary>
        Friend Const iSpaceOnLeft As Integer = 7, iSpaceOnRight As Integer = 10, _
                     iSpaceOnTop As Integer = 7, iSpaceOnBottom As Integer = 5
        Private sizeZero As Size, sText As String, Graphics As Graphics, fntMain As Font

        ''' <summary>
        ''' Empty text gives a zero size, as in the title. Otherwise the prompt is re-fitted to
        ''' MaxSize.Width through GetTextToLength with other flag values and no suffix, and the
        ''' sizes are recomputed.
        ''' </summary>
        Friend Overloads Overrides Function Recalculate(ByVal MaxSize As Size) As Size
            If sText Is Nothing OrElse sText.Length = 0 Then
                Me.sizeExact = Me.sizeZero
                Me.sizeTotal = Me.sizeZero
            Else
                Me.sText = DalleTro.Drawing.GraphicsCalculator.GetTextToLength(Me.Text, MaxSize.Width, Me.Graphics, Me.fntMain, True, False)
                Me.Recalculate()
            End If
        End Function
        Friend Property Text() As String
            Get
                Return Me.sText
            End Get
            Set(ByVal value As String)
                If value Is Nothing Then value = ""
                Me.sText = value
                Me.Recalculate()
            End Set
        End Property
    End Class
    Partial Private Class ButtonsArea : Inherits Area
        Private Const iSpaceOnLeft As Integer = 5, iSpaceOnRight As Integer = 5, _
            iSpaceOnTop As Integer = 5, iSpaceOnBottom As Integer = 7
        Private Const iSpaceBetween As Integer = 7
        Private Const iTextSpaceOnSides As Integer = 8, iTextSpaceOnTopBottom As Integer = 10
        Private Const iMinButtonWidth As Integer = 30
        ''' <summary>
        ''' A third of the screen width left after margins and gaps; on a 240 pixel screen, (240 -
        ''' 20 - 5 - 5 - 7 - 7 - 48) / 3 = 49.33, which is stored as 49.
        ''' </summary>
        Private iMaxButtonWidth As Integer = (Screen.PrimaryScreen.Bounds.Width - 20 - _
                                        iSpaceOnLeft - iSpaceOnRight - _
                                        iSpaceBetween - iSpaceBetween - 48) / 3
        Private Graphics As Graphics, fntMain As Font, sizeButton As Size
        Private ButtonNames As String()
        Friend Buttons As New ArrayList
        ''' <summary>
        ''' Calculates at once, so TotalSize is ready for ShowMe's width comparison before the form
        ''' is sized.
        ''' </summary>
        Sub New(ByVal ButtonNames As String(), ByRef Graphics As Graphics, ByRef Font As Font)
            Me.ButtonNames = ButtonNames
            Me.Graphics = Graphics
            Me.fntMain = Font
            Me.Recalculate()
        End Sub

        Friend Overloads Overrides Function Recalculate(ByVal MaxSize As Size) As Size
            'Not affected by maximum size
        End Function

        ''' <summary>
        ''' Centres a row of equally sized buttons on the form. For example, a form 240 wide gives
        ''' an area 230 wide and a centre at 120; three 60 pixel buttons span 194 and start at x =
        ''' 23, 90 and 157.
        ''' </summary>
        Friend Sub AddButtons(ByRef ToForm As Form)
            DialogBox.alButtons.Clear()
            Dim i As Integer = 0
            Dim AreaWidth As Integer = MyForm.Size.Width - iSpaceOnLeft - iSpaceOnRight
            Dim TotalButtonsWidth As Integer = Me.ButtonNames.Length * sizeButton.Width + (Me.ButtonNames.Length - 1) * iSpaceBetween
            Dim StartPoint As Integer = iSpaceOnLeft + CInt(AreaWidth / 2)
            Dim X As Integer = StartPoint - TotalButtonsWidth / 2
            For Each BtnText As String In Me.ButtonNames
                Dim Btn As New Btn
                Btn.Font = fntMain
                Btn.Text = BtnText
                Btn.Size = sizeButton
                Btn.TabIndex = 10000 + i
                Btn.Parent = ToForm
                ' Top repeats ShowMe's height stacking (title, the taller of icon and prompt,
                ' custom control) plus the top spacing, so the buttons sit inside the height
                ' reserved for them.
                Btn.Top = DialogBox.areaT.TotalSize.Height
                Btn.Top += DialogBox.areaI.TotalSize.Height
                If DialogBox.areaI.TotalSize.Height < DialogBox.areaP.TotalSize.Height Then
                    Btn.Top += (DialogBox.areaP.TotalSize.Height - DialogBox.areaI.TotalSize.Height)
                End If
                If DialogBox.ctrlCustom IsNot Nothing Then
                    Btn.Top += DialogBox.ctrlCustom.Height
                End If
                Btn.Top += iSpaceOnTop
                Btn.Left = X + (i * (sizeButton.Width + iSpaceBetween))
                ' Every button shares the same Click and KeyDown handlers, which tell buttons
                ' apart by their position in alButtons.
                AddHandler Btn.Click, AddressOf DialogBox.Button_Click
                AddHandler Btn.KeyDown, AddressOf DialogBox.Btn_KeyDown
                DialogBox.alButtons.Add(Btn)
                i += 1
            Next
        End Sub
    End Class
End Class
