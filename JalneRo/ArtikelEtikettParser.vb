' Splits a pipe-delimited article label into a dictionary keyed by field name. The first four
' fields are required and up to three optional ones follow. If there are too few fields or any
' exception occurs, it returns Nothing, showing an error dialog and logging the code only when
' SilentMode is off.
Imports DalleTro.Windows.Forms

Public Class ArtikelEtikettParser

    ''' <summary>
    ''' Inhalt des ARTIKEL-Labels parsen
    ''' </summary>
    Public Function ParseCode(ByVal Code As String, ByVal SilentMode As Boolean, ByVal Process As ProcessId) As Dictionary(Of String, String)
        Dim result As New Dictionary(Of String, String)
        Try
            Dim parts() As String = Code.Split("|"c)
            ' Empty segments still count, so "A||C|D" passes with SLAVE = "", while "A|B|C" (3
            ' parts) returns Nothing.
            If parts.Length < 4 Then
                If Not SilentMode Then
                    DialogBox.Show(ML.GetTxt("Errors", "ArtikelEtIncorrect"), DialogBox.Styles.Err, ML.GetTxt("Errors", "Caption"))
                    Logger.Log(LogType.Error, Process, String.Format("{0} [Code={1}]", ML.GetTxt("Errors", "ArtikelEtIncorrect"), Code))
                End If
                Return Nothing
            End If
            result.Add("ARTBEZ", parts(0))
            result.Add("ARTNR", parts(1))
            result.Add("SLAVE", parts(2))
            result.Add("SN", parts(3))
            ' Optional fields are positional: FERT needs PRODDAT before it, and in
            ' "A|B|C|D|E|F|G|H" the eighth part is dropped.
            If parts.Length > 4 Then
                result.Add("PRODDAT", parts(4))
                If parts.Length > 5 Then result.Add("FERT", parts(5))
                If parts.Length > 6 Then result.Add("MISC", parts(6))
            End If
        Catch ex As Exception
            If Not SilentMode Then
                DialogBox.Show(ML.GetTxt("Errors", "ArtikelEtIncorrect"), DialogBox.Styles.Err, ML.GetTxt("Errors", "Caption"))
                Logger.Log(LogType.Error, Process, String.Format("{0} [Code={1}]", ML.GetTxt("Errors", "ArtikelEtIncorrect"), Code))
            End If
            Return Nothing
        End Try

        Return result
    End Function

End Class
