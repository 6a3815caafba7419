' Stand-in for OpenNETCF.Windows.Forms.GroupBox (Smart Device Framework), for the desktop: a container
' control on System.Windows.Forms.Control that draws a frame with its Text as the title.
Namespace OpenNETCF.Windows.Forms

    ''' <summary>
    ''' Frame around child controls. The title is drawn in ForeColor at the top left, over the frame
    ''' line; the box itself never takes the focus.
    ''' </summary>
    Public Class GroupBox
        Inherits Control

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer _
                     Or ControlStyles.ResizeRedraw Or ControlStyles.ContainerControl, True)
            SetStyle(ControlStyles.Selectable, False)
            TabStop = False
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            g.Clear(BackColor)
            Dim title As Size = TextRenderer.MeasureText(g, Text, Font)
            Dim top As Integer = title.Height \ 2
            g.DrawRectangle(SystemPens.ControlDark, 0, top, Width - 1, Height - 1 - top)
            If Text <> "" Then
                Dim r As New Rectangle(6, 0, Math.Min(title.Width, Width - 12), title.Height)
                Using b As New SolidBrush(BackColor)
                    g.FillRectangle(b, r)
                End Using
                TextRenderer.DrawText(g, Text, Font, r, ForeColor, TextFormatFlags.SingleLine Or TextFormatFlags.EndEllipsis)
            End If
            MyBase.OnPaint(e)
        End Sub

        Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
            Invalidate()
            MyBase.OnTextChanged(e)
        End Sub
    End Class

End Namespace
