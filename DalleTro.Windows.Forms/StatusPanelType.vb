''' <summary>
''' Specifies the type of content a status panel hosts.
''' </summary>
Public Enum StatusPanelType

    ''' <summary>
    ''' Text is zero, so an unset StatusPanelType defaults to Text.
    ''' </summary>
    Text = 0
    Icon = 1
    TextAndIcon = 2
    ProgressBar = 3

End Enum
