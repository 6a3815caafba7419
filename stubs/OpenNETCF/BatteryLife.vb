' Stand-in for OpenNETCF.Windows.Forms.BatteryLife (Smart Device Framework), for the desktop: the
' desktop runs on mains power and has no device battery, so the control always shows a full battery.
Namespace OpenNETCF.Windows.Forms

    ''' <summary>
    ''' Battery gauge: a bar in PercentageBarColor over BackColor with the charge written on it,
    ''' always 100 %.
    ''' </summary>
    Public Class BatteryLife
        Inherits Control

        ''' <summary>Charge shown; the desktop has no battery to read.</summary>
        Private Const Percent As Integer = 100

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer _
                     Or ControlStyles.ResizeRedraw, True)
            SetStyle(ControlStyles.Selectable, False)
            TabStop = False
        End Sub

        Public Property PercentageBarColor As Color = Color.Green

        ''' <summary>Reads the charge again and redraws.</summary>
        Public Sub UpdateBatteryLife()
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            g.Clear(BackColor)
            Using b As New SolidBrush(PercentageBarColor)
                g.FillRectangle(b, 0, 0, Width * Percent \ 100, Height)
            End Using
            TextRenderer.DrawText(g, Percent & " %", Font, ClientRectangle, SystemColors.HighlightText, _
                                  TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine)
            g.DrawRectangle(SystemPens.WindowFrame, 0, 0, Width - 1, Height - 1)
            MyBase.OnPaint(e)
        End Sub
    End Class

End Namespace
