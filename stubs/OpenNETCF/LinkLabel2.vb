' Stand-in for OpenNETCF.Windows.Forms.LinkLabel2 and LinkBehavior (Smart Device Framework), for the
' desktop: a label on System.Windows.Forms.Control that draws its text in the link colours.
Namespace OpenNETCF.Windows.Forms

    ''' <summary>When the link text is underlined.</summary>
    Public Enum LinkBehavior
        SystemDefault
        AlwaysUnderline
        HoverUnderline
        NeverUnderline
    End Enum

    ''' <summary>
    ''' Label whose text is drawn in LinkColor, or in DisabledLinkColor while disabled. Only
    ''' AlwaysUnderline underlines it; nothing happens on a click.
    ''' </summary>
    Public Class LinkLabel2
        Inherits Control


        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer _
                     Or ControlStyles.ResizeRedraw, True)
            SetStyle(ControlStyles.Selectable, False)
            TabStop = False
        End Sub

        Public Property ActiveLinkColor As Color = Color.Red
        Public Property VisitedLinkColor As Color = Color.Purple
        Public Property LinkColor As Color = Color.Blue
        Public Property DisabledLinkColor As Color = SystemColors.GrayText
        Public Property LinkBehavior As LinkBehavior = LinkBehavior.SystemDefault

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            e.Graphics.Clear(BackColor)
            Dim f As Font = If(LinkBehavior = LinkBehavior.AlwaysUnderline, New Font(Font, FontStyle.Underline), Font)
            TextRenderer.DrawText(e.Graphics, Text, f, ClientRectangle, If(Enabled, LinkColor, DisabledLinkColor), _
                                  TextFormatFlags.WordBreak Or TextFormatFlags.NoPrefix)
            MyBase.OnPaint(e)
        End Sub

        ''' <summary>
        ''' Paints at once, as a parent's Refresh does on the device, so the label shows while the UI
        ''' thread is busy (the splash during loading).
        ''' </summary>
        Protected Overrides Sub OnInvalidated(ByVal e As InvalidateEventArgs)
            MyBase.OnInvalidated(e)
            Update()
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            Invalidate()
            MyBase.OnTextChanged(e)
        End Sub
    End Class

End Namespace
