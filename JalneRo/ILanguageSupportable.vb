''' <summary>
''' A control that translates its own texts. ML.SwitchLanguage calls ApplyLanguage before the
''' control's children are translated.
''' </summary>
Public Interface ILanguageSupportable
    Sub ApplyLanguage()
End Interface
