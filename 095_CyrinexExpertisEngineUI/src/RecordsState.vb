''' <summary>
''' Initialize is 0, so an unset state reads as Initialize.
''' </summary>
Public Enum RecordsState
    Initialize
    Modified
    Saved
    [New]
    Search
End Enum
