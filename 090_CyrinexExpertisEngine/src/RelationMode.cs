namespace Cyrinex.Expertis.Engine
{
    public enum RelationMode
    {
        /// <summary>
        /// NoRelation = 0 is the default value.
        /// </summary>
        NoRelation = 0,
        // The commercial quotes' breakdown grid (200), requeried by hand.
        NM = 0,
        ChildMode = 1,
        ComplementaryMode = 2,
        // Names the controls use for data read on its own, not linked to the primary record.
        None = NoRelation, Empty = NoRelation, Master = NoRelation, All = NoRelation, Lookup = NoRelation, Parent = NoRelation,
        // ... and the item dialogs (routes, structures, tools, trades), whose grids are requeried by hand.
        Off = NoRelation, OneToMany = NoRelation, Blocked = NoRelation, WithoutRelations = NoRelation,
        AccessDetails = NoRelation, Includes = NoRelation,
        // The item screens' grids linked to the record in the header.
        // The journal screens' (023) cost-centre lines of an entry line and the entries of a deletion.
        // The vineyard analyses' months grid (007 BdgAnalisis), whose table the screen fills by code.
        OnePrimaryToManySecondary = NoRelation,
        Horizontal = ChildMode, Hierarchic = ChildMode,
        Cabecera = ChildMode,
        // The stock queries' result grids (CIMnto), filled by their own query, not on load.
        Details = ChildMode,
        // The customer risk dialog's grid (frmSuperar), read on its own.
        LeftJoin = NoRelation,
        // The companies' advanced query's result grids (filled by its own query) and the activity
        // resources dialog's grid (read through its own filter).
        LikeSecondary = NoRelation, NestedRelation = NoRelation,
        // The centre calendar's days, linked to the centre shown (Slave).
        Slave = ChildMode,
        // The customer's buyers dialog (FrmComprador), whose grid is read through the filter it is given.
        Relational = NoRelation,
        // The purchase request line's specifications dialog, whose grid is read through the filter it is given.
        Reverse = NoRelation,
        // The promotion's gifts grid, joined through LinkFields to the article line above it and
        // requeried by hand when that line changes (Join).
        Join = ChildMode,
        // The project budgets screen's (042) line grids, linked to the budget shown by IDPresup.
        OneMasterToOneDetail = ChildMode,
        // The stock movements' unposting dialog (039 frmDescontabilizar), whose grid gets its table by code.
        And = NoRelation,
        // The attendance screen's summary grid (021 CIDedicacion), whose table the query fills by code.
        MasterView = NoRelation,
        // The packaging materials' submaterials grid (224), joined through LinkFields to the material
        // above it and requeried by hand when that row changes (Detail).
        Detail = ChildMode,
        // The budget simulation's contact person combo (192), whose list is loaded by code (Between).
        Between = NoRelation,
        // The treasury detail dialog's grid (060 frmDetalle), read through the filter it is given.
        // The human resources screens (054): grids filled by their own code (NoneRelation, Dynamic,
        // MasterDetailRelation, NoIdentityInChild, PrimaryData, Simple, TwoObjects) and data read
        // through the keys of the record shown (One_to_Many, Filter, OrFilter).
        NoneRelation = NoRelation, Dynamic = NoRelation, MasterDetailRelation = NoRelation, NoIdentityInChild = NoRelation,
        PrimaryData = NoRelation, Simple = NoRelation, TwoObjects = NoRelation,
        One_to_Many = ChildMode, Filter = ChildMode, OrFilter = ChildMode,
        ForceAbsolutly = NoRelation,
        // The till's cash count grids (019 CIArqueoCaja), each read through its own query.
        Instance = NoRelation, Standard = NoRelation,
        // The till's payment methods grid (019 frmFormasPago), filled by its own code.
        Normal = NoRelation,
        // The documents panel's property search grid (033 UsrPanelPpal), filled by code.
        Calculate = NoRelation,
        // The quality process screen's attribute grids (011), filled by code (Columns).
        Columns = NoRelation,
        // The profitability allocation dialog's share grids (053 frmRepartoRentabilidad), filled by code.
        NotSet = NoRelation,
        // The work order dialogs' grids (045), read on their own or filled by code.
        Single = NoRelation, OneToOne = NoRelation, Union = NoRelation,
        // The configurator's structure conditions grid and evaluation grid (017), requeried or filled by code.
        Default = NoRelation, OR = NoRelation,
        // The forecast screen by months (051 MntoPrevisionCTF): its lines tied to the header (MasterDetail) and
        // the month grid it fills by code from them (Indirect).
        MasterDetail = ChildMode, Indirect = NoRelation,
        // The SII screens' sending states grids (055 CIBienesInversion), linked to the invoice shown
        // through IDFactura and requeried by hand.
        OutOfDate = ChildMode,
        // ... and 025 EMCS's DAA link dialog OneRowOneRecord for a grid bound on its own.
        OneRowOneRecord = NoRelation,
        // ... and the files' parameters dialog (034 frmMtoFicheroParametros), whose grid is read on its own.
        Inner = NoRelation,
        // The deposits' screen's wines (005 BdgDeposito), linked to the deposit shown through IDDeposito.
        Child = ChildMode,
        // ... and the wines' traceability's wines of the deposit shown (005 BdgTrazabillidadVino).
        R1 = ChildMode,
        // ... and the vineyard projects' (005 BdgObraFinca) works and their resources, linked to the project shown.
        Multiple = ChildMode,
        // ... and the operation control's (005 BdgCtrlOperacion) lines of the wines, their lots and analyses,
        // linked to the operation shown through its number and read once it is saved (IsNotNew).
        IsNotNew = ChildMode
    }
}
