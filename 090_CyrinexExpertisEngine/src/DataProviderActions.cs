#region Usings
using System;
#endregion

namespace Cyrinex.Expertis.Engine
{
	#region Enum DataProviderActions
	/// <summary>
	/// Acciones que hay que realizar con el DataProvider.
    /// All = 6
	/// </summary>
	public enum DataProviderActions
	{
		/// <summary>
		/// Values are explicit and contiguous from 0 to 9.
		/// </summary>
		GoFirst = 0, GoNext = 1, GoPrevious = 2, GoLast = 3, GoRecord = 4, SchemaOnly = 5,
        All = 6, Update = 7, NewRecord = 8,
        Refresh = 9,
        // Other names the data providers use for the same navigation: the first, last, next,
        // previous or a given record, and the schema alone (no rows).
        First = GoFirst, Last = GoLast, Next = GoNext, Previous = GoPrevious, Specific = GoRecord, NoRows = SchemaOnly,
        // Names the screens use: a new record, moving to a chosen record, all the data (also when
        // asking a control which data it needs)...
        AddNew = NewRecord, Navigate = GoRecord, Both = All, Qualified = All, AllActions = All, RetrieveData = All,
        Requery = Refresh, UpdateData = Update,
        // The journal (023): its analytic split merged into the record being saved.
        actMerge = Update,
        // ... no action at all, and the first load of a form's data (no record yet: the view's
        // structure, with the data its controls list whatever the record).
        None = -1,
        Initialize = SchemaOnly, Load = Initialize,
        // A given record loaded again (Reload), the data under the current filter (FilterActual),
        // and an action not known (Unknown).
        Reload = GoRecord, FilterActual = All, Unknown = None,
        // ... and the data under the form's own filter (Custom, the programmes' changes dialog).
        Custom = All,
        // The resources diagram's: a new record (New), a record looked up by its key (Find) and
        // the record shown again after its changes are cancelled (Cancel).
        New = NewRecord, Find = 11, Cancel = 12,
        // The company data screen's first (and only) record.
        FindFirst = GoFirst,
        // The availability screens' rows of a query they ran themselves.
        Query = All,
        // ... and the purchase request screen's reload of a request under a filter it gives.
        Filter = All,
        // ... and the VAT close's load of the lists it offers (its form reads no record of its own).
        SelectWrite = All,
        // ... and the purchase offer screen's move to the offer it has just copied (the data under the
        // filter it gives, as Filter).
        GoTo = All,
        // The maintenance screens' names (041): read the current record again (Sync, Stay), find (DoFind).
        // The human resources screens (054): a move to a given record (Go), the first record and the
        // query again (dpRecordFirst, dpRequery), the data of a view read on its own (LoadWithoutDefaultValues).
        Go = GoRecord, dpRecordFirst = GoFirst, dpRequery = Refresh, LoadWithoutDefaultValues = All,
        Sync = Refresh, Stay = Refresh, DoFind = Find,
        // The till's screens (019): a new, updated, found, copied or refreshed record, the next one, a
        // record shown through a filter (View, FilterByFilter), and a record deleted (Delete).
        Delete = 13, dpaNew = NewRecord, dpaDelete = Delete, dpaNext = GoNext,
        recordInsert = NewRecord, recordDelete = Delete, recordUpdate = Update, recordSearch = Find,
        recordCopy = NewRecord, recordRefresh = Refresh, View = GoRecord, FilterByFilter = All,
        // The till (019): the record shown, read again.
        SameRecord = GoRecord,
        // The purchase order screen (046): the current record read again, and the records of a filter.
        RefreshLast = Refresh, gotoWithFilter = All,
        // The collection and payment split dialog (103 frmDesglose): the view's structure, no rows.
        SelectForView = SchemaOnly,
        // The configurator screens (017): the record of a copy just made, under the filter given (Current,
        // AddReset, Search), and the record shown read again (Select).
        Current = All, AddReset = All, Search = All, Select = Refresh,
        // The sales delivery note screen (002): the record looked up by the filter given (Seek), the data
        // under a filter (RetrieveDataSet) and a new record (Add).
        Seek = GoRecord, RetrieveDataSet = All, Add = NewRecord,
        // The commercial quotes' treatment (200): the data under the query's filter (Filtrando).
        Filtrando = All,
        // The work order screens (045): the query again (ReloadData) and the current record read again (XMoveCurrent).
        ReloadData = Refresh, XMoveCurrent = Refresh,
        // The subcontracting screen (058): the data read again after sending (GetData).
        GetData = All,
        // The shipments' deposit consumptions (156): the query again after the notes are made.
        RequeryFromPosition = Refresh,
        // The projects screen (044): the first, last, next or previous record, a given one, and the data read again.
        MoveFirst = GoFirst, MoveLast = GoLast, MoveNext = GoNext, MovePrevious = GoPrevious, MoveTo = GoRecord, RefreshData = Refresh,
        // The rental screen (003): the contract under the filter it gives (Normal).
        Normal = All,
        // The files' screens (034): a declaration read by its key (FillByPKey) and the model under
        // the filter it gives, after its layout was copied (GoAny).
        FillByPKey = GoRecord, GoAny = All,
        // The project budgets screen (042): the budget under the filter it gives (dpaSearchFirst), the data
        // read again, and the first, previous, next, last or a given record (its Navigating).
        dpaSearchFirst = All, dpaRefresh = Refresh, dpaMoveFirst = GoFirst, dpaMovePrevious = GoPrevious,
        dpaMoveNext = GoNext, dpaMoveLast = GoLast, dpaMoveTo = GoRecord,
        // The vineyards' diagram (005 BdgDgrmFinca): a new record, and the record shown again after its
        // changes are cancelled (as the resources diagram's Cancel).
        dpaNewRecord = NewRecord, dpaResetFilter = Cancel,
        // The vineyard projects (005 BdgObraFinca): a project looked up by the filter given (selection),
        // a new record (insert), and the record shown again after its edit or delete is undone.
        selection = GoRecord, insert = NewRecord, undoEdit = Cancel, undoDelete = Cancel
			}
			#endregion
}
