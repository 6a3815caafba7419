''' <summary>
''' Kind of a log entry. DatabaseLogger stores Error as "E", Warning as "W" and Info with an empty
''' type code.
''' </summary>
Public Enum LogType
    [Error]
    Warning
    Info
End Enum
