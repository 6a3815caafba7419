''' <summary>
''' Process a log entry belongs to. DatabaseLogger writes the member name to the log, so the names
''' must not change.
''' </summary>
Public Enum ProcessId
    EL
    RET
    REP
    UL
    KO
    KOF
    VE
    ENT
    IV
End Enum
