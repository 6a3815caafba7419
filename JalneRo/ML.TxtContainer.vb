Partial Public Class ML
#Region " Sub-Class Text-Container "
    ''' <summary>
    ''' Holds the loaded texts, keyed like cTxtItem.tKey (section and name, trimmed, no separator).
    ''' If a key occurs twice, the first text is kept.
    ''' </summary>
    Public Class TxtContainer
        Implements IDisposable

        Private m_Texts As New Dictionary(Of String, cTxtComponent)

        Friend Sub Add(ByVal Txt As cTxtComponent)
            If Not m_Texts.ContainsKey(Txt.TxtItem.tKey) Then m_Texts.Add(Txt.TxtItem.tKey, Txt)
        End Sub

        ''' <summary>
        ''' Returns Nothing for a missing key, so the caller can add the default to the file. A text
        ''' that is stored but empty gives DefaultValue.
        ''' </summary>
        Public Function GetTxt(ByVal Key As String, ByVal DefaultValue As String) As String
            If Not m_Texts.ContainsKey(Key) Then Return Nothing
            GetTxt = m_Texts(Key).TxtItem.tTxt
            If GetTxt = "" Then GetTxt = DefaultValue
        End Function

        ''' <summary>
        ''' Disposes and drops every text. The container stays usable and can be filled again.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            For Each Txt As cTxtComponent In m_Texts.Values
                Txt.Dispose()
            Next
            m_Texts.Clear()
        End Sub
    End Class
#End Region
End Class
