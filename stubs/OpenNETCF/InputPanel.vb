' Stand-in for Microsoft.WindowsCE.Forms.InputPanel (the Windows CE soft keyboard), for the desktop:
' the desktop has a real keyboard, so the panel only keeps its Enabled state.
Namespace Microsoft.WindowsCE.Forms

    ''' <summary>
    ''' Soft input panel. Enabled says whether it would be shown; nothing is drawn.
    ''' </summary>
    Public Class InputPanel
        Inherits System.ComponentModel.Component

        Public Property Enabled As Boolean
    End Class

End Namespace
