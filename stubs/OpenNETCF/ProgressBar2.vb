' Stand-in for OpenNETCF.Windows.Forms.ProgressBar2 (Smart Device Framework), for the desktop: a bar
' drawn on System.Windows.Forms.Control with a colour gradient and an optional percentage text.
Namespace OpenNETCF.Windows.Forms

    ''' <summary>
    ''' Bar from 0 to Maximum, filled from the left with a vertical gradient from BarColor to
    ''' BarGradientColor. A Value outside 0..Maximum is drawn as the nearest end.
    ''' </summary>
    Public Class ProgressBar2
        Inherits Control

        Private iValue As Integer

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer _
                     Or ControlStyles.ResizeRedraw, True)
            SetStyle(ControlStyles.Selectable, False)
            TabStop = False
        End Sub

        ''' <summary>Kept for the designer; nothing steps the bar.</summary>
        Public Property [Step] As Integer = 10
        Public Property Value As Integer
            Get
                Return iValue
            End Get
            Set(ByVal value As Integer)
                iValue = value
                Invalidate()
            End Set
        End Property

        ''' <summary>The bar always starts at 0.</summary>
        Public ReadOnly Property Minimum As Integer = 0
        Public Property Maximum As Integer = 100
        Public Property BarColor As Color = SystemColors.Highlight

        Public Property BarGradientColor As Color = SystemColors.Highlight
        Public Property BorderColor As Color = SystemColors.WindowFrame

        Public Property BorderStyle As BorderStyle = BorderStyle.FixedSingle
        ''' <summary>When True, the filled share is written in the middle, e.g. "58 %".</summary>
        Public Property ShowPercentValueText As Boolean

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            g.Clear(BackColor)
            Dim share As Double = If(Maximum > 0, Math.Max(0, Math.Min(iValue, Maximum)) / Maximum, 0)
            Dim bar As New Rectangle(0, 0, CInt(Width * share), Height)
            If bar.Width > 0 AndAlso bar.Height > 0 Then
                Using b As New Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Width, Height), BarColor, BarGradientColor, Drawing2D.LinearGradientMode.Vertical)
                    g.FillRectangle(b, bar)
                End Using
            End If
            If ShowPercentValueText Then
                TextRenderer.DrawText(g, CInt(share * 100) & " %", Font, ClientRectangle, ForeColor, _
                                      TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine)
            End If
            If BorderStyle <> BorderStyle.None Then
                Using p As New Pen(BorderColor)
                    g.DrawRectangle(p, 0, 0, Width - 1, Height - 1)
                End Using
            End If
            MyBase.OnPaint(e)
        End Sub
    End Class

End Namespace
