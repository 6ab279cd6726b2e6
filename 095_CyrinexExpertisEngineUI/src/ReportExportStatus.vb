''' <summary>
''' Three outcomes, valued 0 to 2 by default: not exported, exported, error.
''' </summary>
Public Enum ReportExportStatus
    NotExported
    Exported
    [Error]
End Enum
