' Stand-in for OpenNETCF.Windows.Forms.Button2 (Smart Device Framework), for the desktop: an owner-drawn
' button on System.Windows.Forms.Control that draws its background, border, image and text itself.
Imports OpenNETCF.Drawing

Namespace OpenNETCF.Windows.Forms

    ''' <summary>
    ''' Button with a picture. Image and text are each placed by their own alignment inside the button,
    ''' 3 pixels in from the border. While pressed, the text is drawn in ActiveForeColor and everything
    ''' moves 1 pixel down and right. Click comes from the mouse, Enter and Space. The look is read at each
    ''' paint, so the properties set by the designer take effect when the button is first drawn.
    ''' </summary>
    Public Class Button2
        Inherits Control

        Private bPressed As Boolean

        Public Sub New()
            ' Click is raised here, on mouse up inside the button.
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer _
                     Or ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            SetStyle(ControlStyles.StandardClick Or ControlStyles.StandardDoubleClick, False)
            TabStop = True
        End Sub

        Public Property Image As Image
        Public Property ImageAlign As ContentAlignment2 = ContentAlignment2.MiddleCenter

        Public Property TextAlign As ContentAlignment2 = ContentAlignment2.MiddleCenter
        ''' <summary>Text colour while the button is pressed.</summary>
        Public Property ActiveForeColor As Color = SystemColors.HighlightText
        Public Property BorderColor As Color = SystemColors.WindowFrame

        ''' <summary>Background while disabled; BackgroundImage is then left out.</summary>
        Public Property DisabledBackColor As Color = SystemColors.Control
        ''' <summary>When True, the colour of the image's top left pixel is left out.</summary>
        Public Property TransparentImage As Boolean

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            If Enabled Then
                g.Clear(BackColor)
                If BackgroundImage IsNot Nothing Then g.DrawImage(BackgroundImage, ClientRectangle)
            Else
                g.Clear(DisabledBackColor)
            End If
            Dim inner As Rectangle = Rectangle.Inflate(ClientRectangle, -3, -3)
            If bPressed Then inner.Offset(1, 1)

            If Image IsNot Nothing Then
                Dim r As New Rectangle(Place(inner, Image.Size, ImageAlign), Image.Size)
                If Not Enabled Then
                    ControlPaint.DrawImageDisabled(g, Image, r.X, r.Y, BackColor)
                ElseIf TransparentImage AndAlso TypeOf Image Is Bitmap Then
                    Dim attr As New Imaging.ImageAttributes
                    Dim key As Color = DirectCast(Image, Bitmap).GetPixel(0, 0)
                    attr.SetColorKey(key, key)
                    g.DrawImage(Image, r, 0, 0, r.Width, r.Height, GraphicsUnit.Pixel, attr)
                Else
                    g.DrawImage(Image, r)
                End If
            End If

            Dim fore As Color = If(Not Enabled, SystemColors.GrayText, If(bPressed, ActiveForeColor, ForeColor))
            TextRenderer.DrawText(g, Text, Font, inner, fore, TextFlags(TextAlign))

            Using p As New Pen(BorderColor)
                g.DrawRectangle(p, 0, 0, Width - 1, Height - 1)
            End Using
            If Focused AndAlso ShowFocusCues Then ControlPaint.DrawFocusRectangle(g, Rectangle.Inflate(ClientRectangle, -2, -2))
            ' Raises Paint, so handlers draw over the finished button.
            MyBase.OnPaint(e)
        End Sub

        ''' <summary>Top left corner of an item of the given size aligned inside r.</summary>
        Private Shared Function Place(ByVal r As Rectangle, ByVal s As Size, ByVal a As ContentAlignment2) As Point
            Dim x As Integer = r.X, y As Integer = r.Y
            If (a And (ContentAlignment2.TopCenter Or ContentAlignment2.MiddleCenter Or ContentAlignment2.BottomCenter)) <> 0 Then x += (r.Width - s.Width) \ 2
            If (a And (ContentAlignment2.TopRight Or ContentAlignment2.MiddleRight Or ContentAlignment2.BottomRight)) <> 0 Then x += r.Width - s.Width
            If (a And (ContentAlignment2.MiddleLeft Or ContentAlignment2.MiddleCenter Or ContentAlignment2.MiddleRight)) <> 0 Then y += (r.Height - s.Height) \ 2
            If (a And (ContentAlignment2.BottomLeft Or ContentAlignment2.BottomCenter Or ContentAlignment2.BottomRight)) <> 0 Then y += r.Height - s.Height
            Return New Point(x, y)
        End Function

        Private Shared Function TextFlags(ByVal a As ContentAlignment2) As TextFormatFlags
            Dim f As TextFormatFlags = TextFormatFlags.WordBreak
            If (a And (ContentAlignment2.TopCenter Or ContentAlignment2.MiddleCenter Or ContentAlignment2.BottomCenter)) <> 0 Then f = f Or TextFormatFlags.HorizontalCenter
            If (a And (ContentAlignment2.TopRight Or ContentAlignment2.MiddleRight Or ContentAlignment2.BottomRight)) <> 0 Then f = f Or TextFormatFlags.Right
            If (a And (ContentAlignment2.MiddleLeft Or ContentAlignment2.MiddleCenter Or ContentAlignment2.MiddleRight)) <> 0 Then f = f Or TextFormatFlags.VerticalCenter
            If (a And (ContentAlignment2.BottomLeft Or ContentAlignment2.BottomCenter Or ContentAlignment2.BottomRight)) <> 0 Then f = f Or TextFormatFlags.Bottom
            Return f
        End Function

        Private Sub SetPressed(ByVal value As Boolean)
            If bPressed = value Then Return
            bPressed = value
            Invalidate()
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            If e.Button = MouseButtons.Left Then
                Focus()
                SetPressed(True)
            End If
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            Dim wasPressed As Boolean = bPressed
            SetPressed(False)
            MyBase.OnMouseUp(e)
            If wasPressed AndAlso e.Button = MouseButtons.Left AndAlso ClientRectangle.Contains(e.Location) Then OnClick(EventArgs.Empty)
        End Sub

        ''' <summary>Up and Down reach KeyDown, and Enter clicks, as on the device.</summary>
        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            Select Case keyData
                Case Keys.Up, Keys.Down, Keys.Enter
                    Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        ''' <summary>
        ''' KeyDown handlers come first. Keys they leave unhandled act as on a button: Enter clicks,
        ''' Space presses (the click follows on KeyUp), Up and Down move the focus.
        ''' </summary>
        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.Handled Then Return
            Select Case e.KeyCode
                Case Keys.Enter
                    e.Handled = True
                    OnClick(EventArgs.Empty)
                Case Keys.Space
                    e.Handled = True
                    SetPressed(True)
                Case Keys.Up, Keys.Down
                    e.Handled = True
                    If Parent IsNot Nothing Then Parent.SelectNextControl(Me, e.KeyCode = Keys.Down, True, True, True)
            End Select
        End Sub

        Protected Overrides Sub OnKeyUp(ByVal e As KeyEventArgs)
            MyBase.OnKeyUp(e)
            If e.KeyCode = Keys.Space AndAlso bPressed Then
                SetPressed(False)
                OnClick(EventArgs.Empty)
            End If
        End Sub

        Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)
            Invalidate()
            MyBase.OnGotFocus(e)
        End Sub

        Protected Overrides Sub OnLostFocus(ByVal e As EventArgs)
            SetPressed(False)
            Invalidate()
            MyBase.OnLostFocus(e)
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            Invalidate()
            MyBase.OnTextChanged(e)
        End Sub

        Protected Overrides Sub OnEnabledChanged(ByVal e As EventArgs)
            SetPressed(False)
            Invalidate()
            MyBase.OnEnabledChanged(e)
        End Sub
    End Class

End Namespace
