' Stand-in for OpenNETCF.Drawing.ContentAlignment2 (Smart Device Framework), for the desktop: the 3x3
' alignment grid that Button2 uses for ImageAlign and TextAlign.
Namespace OpenNETCF.Drawing

    ''' <summary>
    ''' Where content sits inside a rectangle. The values are those of System.Drawing.ContentAlignment,
    ''' so a value converts directly.
    ''' </summary>
    Public Enum ContentAlignment2
        TopLeft = 1
        TopCenter = 2
        TopRight = 4
        MiddleLeft = 16
        MiddleCenter = 32
        MiddleRight = 64
        BottomLeft = 256
        BottomCenter = 512
        BottomRight = 1024
    End Enum

End Namespace
