''' <summary>
''' Initialize is 0, so an unset state reads as Initialize.
''' </summary>
Public Enum RecordsState
    Initialize
    Modified
    Saved
    [New]
    Search
    ' Other names the screen bases use for the same states: no record (None), a record shown
    ' (Navigation), a record being edited (Edit) and a new record (AddNew).
    None = Initialize
    Navigation = Saved
    Edit = Modified
    AddNew = [New]
End Enum
