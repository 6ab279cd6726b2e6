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
    ' ... and the item screens: a record or a grid being edited (ModificationState),
    ' and a saved record whose grid rows open their sub-screens (RowEditState).
    ModificationState = Modified
    RowEditState = Saved
    ' ... and a record shown, editable, with no pending changes (Editing, DataLoaded, View,
    ' Current: 163's tree moves only in it, "no hay cambios pendientes"); Deleted, a
    ' record being deleted, a state that no save of a record goes through.
    Editing = Saved
    DataLoaded = Saved
    View = Saved
    Current = Saved
    Deleted = 5
    ' ... and the tariff screen (059): a record shown (DataBrowsing), being edited (DataEditing)
    ' and a new record (DataAdding).
    DataBrowsing = Saved
    DataEditing = Modified
    DataAdding = [New]
End Enum
