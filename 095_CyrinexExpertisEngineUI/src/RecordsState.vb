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
    ' ... and the grape intake (005's BdgEntrada): a record shown and checked (ValidData), a
    ' record with changes (Changed).
    ValidData = Saved
    Changed = Modified
    ' ... and the tariff screen (059): a record shown (DataBrowsing), being edited (DataEditing)
    ' and a new record (DataAdding).
    DataBrowsing = Saved
    ' ... and the depreciation types screen (037): a record shown with no pending changes (Unchanged).
    Unchanged = Saved
    ' ... and the fiscal years screen (023): the record shown (CurrentRecord).
    CurrentRecord = Saved
    DataEditing = Modified
    DataAdding = [New]
    ' ... and the company screens: the query mode a consultation opens in (Consulta), a record
    ' or a query's result shown (Browse), no record or no query run yet (NoRecords, Undefined).
    Consulta = Search
    Browse = Saved
    NoRecords = Initialize
    Undefined = Initialize
    ' ... and the company data screen's record shown again after its save (Normal).
    Normal = Saved
    ' ... and the online questions' consultation, whose results are shown with no pending changes (NoEditable).
    NoEditable = Saved
    ' ... and the availability screens' rows of a query they filled themselves (ReadingOk, Locking).
    ReadingOk = Saved
    Locking = Saved
    ' ... and the courses' promotions list (105), read again after its rows were written one by one
    ' (NewList).
    NewList = Saved
    ' ... and the dashboard screen (161): a configuration shown or none yet, with no pending change
    ' (Any), and a new configuration being designed (Added).
    Any = Initialize
    Added = [New]
    ' ... and the wine processing cost query (005), whose checked rows are acted on, no record edited (UnknownChanges).
    UnknownChanges = Saved
    ' ... and the stay cost history and the deposits at a date (005): the query's rows shown, no record edited (Copying, Seleccionando).
    Copying = Saved
    Seleccionando = Saved
    ' ... and the receipt labels screen (171): its rows shown, with no pending change (Browsing).
    Browsing = Saved
    ' ... and the sales notes' print list (113): its rows shown with no pending change (Unmodified), and
    ' kept as changed so the copies typed in its grid stay (ModifiedRecord).
    Unmodified = Saved
    ModifiedRecord = Modified
    ' ... and the till (019 MntoTPV): a new sale (New_, NewModified: new, its number still to be
    ' taken) and a sale shown only to be read (ReadOnly, a state no save goes through).
    New_ = [New]
    NewModified = [New]
    [ReadOnly] = 7
    ' 025 EMCS's DAA screen: a record being edited, whose type it leaves as it is.
    VALRecord = Modified
    ' ... and the electronic invoices' list (036), kept in edit so its rows' files and addresses can be changed (EditMode).
    EditMode = Modified
    ' ... and the maintenance screens (041): no record (NoData), a record shown to be edited (Edition,
    ' EditingRecord), the query mode where navigating only narrows the records (LimitToNavigate).
    NoData = Initialize
    Edition = Saved
    EditingRecord = Saved
    LimitToNavigate = Search
    ' ... and the bank extracts and the treasury breakdown (149, 190): rows their query filled by
    ' code, with no pending change (CommitedChanges, DataLoading).
    CommitedChanges = Saved
    DataLoading = Saved
    ' ... and the purchase programmes (194): a saved record shown (ExistingRecord).
    ExistingRecord = Saved
    ' ... and the purchase planning (048): its grid's rows read with no pending change (ReadWrite).
    ReadWrite = Saved
    ' ... and the human resources screens (054): a record being created (Creating, POSTNew: a new record
    ' its opening parameters filled), being edited (DataEntry) or changed in a grid or control that
    ' the save must write (MasterChanged, ModifiedControls, ModifiedData); a record or rows the
    ' screen filled shown with no pending change (Visualizing, Navigating, Document, Filled,
    ' HasRecords, QueryOK, ReadMode, NoQuery, Unknown); no record (Empty); a screen opened with
    ' parameters, whose Load then runs its query (Detached, RequeryNeeded, NoCurrentRow, Requery).
    Creating = [New]
    POSTNew = [New]
    DataEntry = Modified
    MasterChanged = Modified
    ModifiedControls = Modified
    ModifiedData = Modified
    Visualizing = Saved
    Navigating = Saved
    Document = Saved
    Filled = Saved
    HasRecords = Saved
    QueryOK = Saved
    ReadMode = Saved
    NoQuery = Saved
    Unknown = Saved
    Empty = Initialize
    Detached = 6
    RequeryNeeded = Detached
    NoCurrentRow = Detached
    Requery = Detached
    ' ... and the till (019): a record being edited (Modification, Edited), a new one (NewRecord),
    ' the query mode its sales open in (Query), a sale shown with no pending change (Cancel), no record (EOF).
    Modification = Modified
    Edited = Modified
    NewRecord = [New]
    Query = Search
    Cancel = Saved
    EOF = Initialize
    ' ... and the purchase invoice marks (215): its rows changed and not saved yet (Updated).
    Updated = Modified
    ' ... and the quality plans screen (011): a record shown with no pending changes (Exisiting).
    Exisiting = Saved
    ' ... and the promotions screen (043): a new record not saved yet (PendingNew), and a record
    ' possibly locked by another user, which it reads again when activated (PosibleLocked: a state
    ' the screen bases here never enter, having no record locks).
    PendingNew = [New]
    PosibleLocked = 8
    ' The purchase order screen's (046) names: no record, a record shown to edit, and a new one.
    NoExistRecord = Initialize
    EditRecord = Saved
    Adding = [New]
    EditNew = [New] ' the EDI orders query's (035) new record
    ' The configurator's evaluator (017): not yet shown (Uninitialized), a record shown to be read (Read).
    Uninitialized = Initialize
    Read = Saved
    ' ... and the customs invoices' screen (187): its grids edited (Modifying), and saved (DataSaved).
    Modifying = Modified
    DataSaved = Saved
    ' ... and the data import (181): rows read from a spreadsheet and not saved yet (NewNotSaved).
    NewNotSaved = [New]
    ' The sales order screen (047): an existing order shown (Selected), a new one (AddingRecord), and one
    ' being deleted (Deleting).
    Selected = Saved
    AddingRecord = [New]
    Deleting = Deleted
    ' The sales invoice screen (032): a new invoice being edited (EditingNewRecord).
    EditingNewRecord = [New]
    ' ... and the sales invoice marks (142 ActFacVen): its rows changed and not saved yet (OnModify).
    OnModify = Modified
    ' The sales delivery note screen (002): a record shown being edited (Update), a new one (CreatingNew),
    ' and one deleted (DeletedNavigating).
    Update = Modified
    CreatingNew = [New]
    DeletedNavigating = Deleted
    ' The commercial quotes screen (200): a record shown (DataAvailable).
    DataAvailable = Saved
    ' The projects and budgets screens (044, 042): no record (NoExisteNingunRegistro), and a record locked
    ' by another user (Locked: a state the screen bases here never enter, having no record locks).
    NoExisteNingunRegistro = Initialize
    Locked = PosibleLocked
    ' The field notebook generation (008): no query run yet ([Nothing]), and its grids filled by a query (Attached).
    [Nothing] = Initialize
    Attached = Saved
    ' The vineyard works and analyses (007): no report (NoCurrentRecord), a saved report shown (Existing), the
    ' deposit analyses' rows imported and emptied (Processed) and a query's result filled by the screen (AsQuery).
    NoCurrentRecord = Initialize
    Existing = Saved
    Processed = Saved
    AsQuery = Saved
    ' The electronic invoices (029): a screen whose rows are to be read again, with no pending change
    ' (Invalid), and the invoices' list kept in edit so its rows' files can be changed (DirtyChild).
    Invalid = Initialize
    DirtyChild = Modified
    ' The deposits by building (005): the query's rows are saved ones (OldItem).
    OldItem = Saved
    ' The rental screen (003): a saved record shown (SavedRecord), edited (DataEdit), and one whose
    ' detail (its address) was changed by code and is to be saved (NewDetail).
    SavedRecord = Saved
    DataEdit = Modified
    NewDetail = Modified
    ' The files' declaration screens (034): a declaration shown to be looked at (Visualizar) and
    ' one whose edits are dropped when the screen closes (Canceled, CancelEdit): no pending change.
    Visualizar = Saved
    Canceled = Saved
    CancelEdit = Saved
    ' The vineyards' analyses (005): the rows of its query shown (ShowingRows).
    ShowingRows = Saved
    ' The wine entries (005): a new record being added (AddingNew).
    AddingNew = [New]
    ' The vineyards' diagram (005): a record shown with no pending change (rstNormal), being edited (rstEditing).
    rstNormal = Saved
    rstEditing = Modified
    ' The wines' analyses (005): a record being edited (DataModifing) and a new one (NewModifing).
    DataModifing = Modified
    NewModifing = [New]
    ' The wines' traceability (005): its records being read (Reading), a state the screen bases here never enter.
    Reading = 9
    ' The wines' analyses along their traceability (005): the rows its query filled by code, shown (Filtering).
    Filtering = Saved
    ' The vineyard projects (005): a project shown with no pending change (Selection).
    Selection = Saved
    ' The deposits' query (005 BdgCIDepositos): opened, no query run yet (NoDefined).
    NoDefined = Initialize
    ' The operation control (005 BdgCtrlOperacion): a record shown with no pending change (DataChanged,
    ' which a lot edit turns into Modified; Synchronized, in which a destination may be changed) and a
    ' new record (Insert).
    DataChanged = Saved
    Synchronized = Saved
    Insert = [New]
End Enum
