Namespace Global.DalleTro.Drawing
    ''' <summary>
    ''' Fits texts into a given width, measured with a Graphics and a Font.
    ''' </summary>
    Public Class GraphicsCalculator
        ''' <summary>
        ''' Fits Text into MaxWidth pixels.
        ''' </summary>
        ''' <param name="MultiLine">Wraps the words into lines of at most MaxWidth. A word wider
        ''' than that is split, unless Cut is set.</param>
        ''' <param name="Cut">Shortens each line that is still too wide and appends Suffix, so
        ''' "Lagerplatz" may become "Lagerp...".</param>
        ''' <returns>The fitted text; lines are separated by vbCrLf.</returns>
        Public Shared Function GetTextToLength(ByVal Text As String, ByVal MaxWidth As Integer, ByVal g As Graphics, ByVal Font As Font, ByVal MultiLine As Boolean, ByVal Cut As Boolean, Optional ByVal Suffix As String = "") As String
            If Text Is Nothing Then Return ""
            Dim Lines As New List(Of String)
            For Each Paragraph As String In Text.Replace(vbCr, "").Split(ControlChars.Lf)
                If Not MultiLine Then
                    Lines.Add(Paragraph)
                    Continue For
                End If
                Dim Line As String = ""
                For Each Word As String In Paragraph.Split(" "c)
                    If Line.Length > 0 AndAlso Not Fits(Line & " " & Word, MaxWidth, g, Font) Then
                        Lines.Add(Line)
                        Line = Word
                    ElseIf Line.Length > 0 Then
                        Line &= " " & Word
                    Else
                        Line = Word
                    End If
                    ' A single word wider than the line is split after the last character
                    ' that fits.
                    Do While Not Cut AndAlso Line.Length > 1 AndAlso Not Fits(Line, MaxWidth, g, Font)
                        Dim i As Integer = Line.Length - 1
                        Do While i > 1 AndAlso Not Fits(Line.Substring(0, i), MaxWidth, g, Font)
                            i -= 1
                        Loop
                        Lines.Add(Line.Substring(0, i))
                        Line = Line.Substring(i)
                    Loop
                Next
                Lines.Add(Line)
            Next
            If Cut Then
                For l As Integer = 0 To Lines.Count - 1
                    If Not Fits(Lines(l), MaxWidth, g, Font) Then
                        Dim i As Integer = Lines(l).Length
                        Do While i > 0 AndAlso Not Fits(Lines(l).Substring(0, i) & Suffix, MaxWidth, g, Font)
                            i -= 1
                        Loop
                        Lines(l) = Lines(l).Substring(0, i) & Suffix
                    End If
                Next
            End If
            Return String.Join(vbCrLf, Lines.ToArray)
        End Function

        Private Shared Function Fits(ByVal Text As String, ByVal MaxWidth As Integer, ByVal g As Graphics, ByVal Font As Font) As Boolean
            Return g.MeasureString(Text, Font).Width <= MaxWidth
        End Function
    End Class
End Namespace
