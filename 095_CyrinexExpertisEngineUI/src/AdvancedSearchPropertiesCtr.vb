''' <summary>
''' Lists the visible fields of an advanced search in a grid and lets the user tick, per field,
''' whether it is a filter criterion and whether it appears in the results. Callers set
''' AdvancedSearchFields and mIDEntidad, then call FillPropertiesGrids with a DynamicFilter. That
''' call builds a DataTable whose checkbox columns mirror the filter's current item lists and binds
''' it to grxFields. Ticking or clearing a box adds or removes the matching item in that same
''' DynamicFilter object. Criteria changes raise ApplyChanges at once, while result changes only set
''' ResultUpdated and record removed names in hstDeletedFields for the caller to read.
''' </summary>
Public Class AdvancedSearchPropertiesCtr

#Region "Declarations"
    Public Event ApplyChanges()
    Private Structure SortKey
        Dim ColIndex As Integer
        Dim SortOrder As Janus.Windows.GridEX.SortOrder
        Dim Index As Integer
    End Structure
    Private Structure typSelectedItems
        Dim Row As DataRow
        Dim Order As Integer
    End Structure
    ''' <summary>
    ''' Rebuilt on each call to GridFilterCriteriaAndFilterResultsFields and used as grxFields' data
    ''' source.
    ''' </summary>
    Private WithEvents mGridFilterFields As DataTable
    Public mIDEntidad As Guid
    Public mstrEntity As String
    Public OrderUpdated As Boolean
    Public ResultUpdated As Boolean
    ''' <summary>
    ''' Keyed and valued by field name, so a field cleared twice keeps one entry because assigning
    ''' an existing key overwrites it.
    ''' </summary>
    Public hstDeletedFields As New Hashtable
    ''' <summary>
    ''' The filter being edited; the insert and delete methods change this object directly, so the
    ''' caller sees the edits through its own reference.
    ''' </summary>
    Private mCurrentDynamicFilter As AdvancedSearchCtr.DynamicFilter
    Private mAdvancedSearchInfo As Cyrinex.Expertis.Engine.AdvancedSearchInfo
#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        TraslateCommands()
    End Sub

#Region "Methods"
    Private Sub TraslateCommands()
        grxFields.Traslate()
    End Sub


    Public Property AdvancedSearchFields() As Cyrinex.Expertis.Engine.AdvancedSearchInfo
        Get
            Return mAdvancedSearchInfo
        End Get
        Set(ByVal Value As Cyrinex.Expertis.Engine.AdvancedSearchInfo)
            mAdvancedSearchInfo = Value
        End Set
    End Property

    Public Sub FillPropertiesGrids(ByRef DF As AdvancedSearchCtr.DynamicFilter)
        ' Must be stored before building the table, because the row loop reads its item lists to
        ' set the checkbox values.
        mCurrentDynamicFilter = DF

        GridFilterCriteriaAndFilterResultsFields()

        grxFields.DataSource = mGridFilterFields
    End Sub
    Public Sub GridFilterCriteriaAndFilterResultsFields()
        ' With no search info the table is not rebuilt, so the grid is bound to the previous
        ' table, or to Nothing on the first call.
        If Not AdvancedSearchFields Is Nothing Then

            mGridFilterFields = New DataTable()
            Dim col As DataColumn
            Dim Row As DataRow

            col = New DataColumn("Field")
            col.DataType = GetType(String)
            mGridFilterFields.Columns.Add(col)

            col = New DataColumn("Traslation")
            col.DataType = GetType(String)
            mGridFilterFields.Columns.Add(col)

            col = New DataColumn("Order")
            col.DataType = GetType(String)
            mGridFilterFields.Columns.Add(col)

            col = New DataColumn("IDCampo")
            col.DataType = GetType(Guid)
            mGridFilterFields.Columns.Add(col)

            col = New DataColumn("IDEntidad")
            col.DataType = GetType(Guid)
            mGridFilterFields.Columns.Add(col)

            col = New DataColumn("FilterCriteria")
            col.DataType = GetType(Boolean)
            mGridFilterFields.Columns.Add(col)

            col = New DataColumn("FilterResult")
            col.DataType = GetType(Boolean)
            mGridFilterFields.Columns.Add(col)

            Dim VisualUnit As Cyrinex.Expertis.Engine.AdvancedSearchField
            For Each VisualUnit In AdvancedSearchFields.Values
                If VisualUnit.Visible Then
                    Row = mGridFilterFields.NewRow()
                    ' Column lookup in a DataTable ignores case, so "IdEntidad" reaches the
                    ' IDEntidad column.
                    Row("IdEntidad") = mIDEntidad
                    Row("IdCampo") = VisualUnit.ID
                    Row("Field") = VisualUnit.ColumnName
                    Row("Traslation") = VisualUnit.FieldCaption
                    ' The Boolean column converts 0 and 1, so a field with no result item under
                    ' its column name shows unticked and one with an item shows ticked.
                    If mCurrentDynamicFilter.DynamicResultItems.Item(VisualUnit.ColumnName) Is Nothing Then
                        Row("FilterResult") = 0
                    Else
                        Row("FilterResult") = 1
                    End If
                    If mCurrentDynamicFilter.DynamicFilterItems.Item(VisualUnit.ColumnName) Is Nothing Then
                        Row("FilterCriteria") = 0
                    Else
                        Row("FilterCriteria") = 1
                    End If
                    mGridFilterFields.Rows.Add(Row)
                End If
            Next
        End If
    End Sub
    Private Sub InsertFilterCriteriaFields(ByVal DescCampo As String)
        Dim VisualUnit As Cyrinex.Expertis.Engine.AdvancedSearchField
        Dim DfItem As AdvancedSearchCtr.DynamicFilterItem

        ' DescCampo is the grid's Field value, the column name, used as the key into the search
        ' info.
        VisualUnit = AdvancedSearchFields(DescCampo)
        DfItem = New AdvancedSearchCtr.DynamicFilterItem(VisualUnit)
        mCurrentDynamicFilter.DynamicFilterItems.Add(DfItem)
    End Sub
    Private Sub InsertFilterResultsFields(ByVal DescCampo As String)
        Dim VisualField As Cyrinex.Expertis.Engine.AdvancedSearchField
        Dim RItem As AdvancedSearchCtr.DynamicResultItem

        VisualField = AdvancedSearchFields(DescCampo)
        RItem = New AdvancedSearchCtr.DynamicResultItem(VisualField.ColumnName, VisualField.FieldCaption, VisualField.DataTypeName)
        mCurrentDynamicFilter.DynamicResultItems.Add(RItem)
    End Sub
    Private Sub DeleteFilterCriteriaFields(ByVal Campo As String)
        ' Looks the item up by column name, then removes that instance from the list.
        mCurrentDynamicFilter.DynamicFilterItems.Remove(mCurrentDynamicFilter.DynamicFilterItems.Item(Campo))
    End Sub
    Private Sub DeleteFilterResultsFields(ByVal Campo As String)
        mCurrentDynamicFilter.DynamicResultItems.Remove(mCurrentDynamicFilter.DynamicResultItems.Item(Campo))
    End Sub
#End Region

#Region "Edit events"

    Private Sub grxFields_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles grxFields.EditingCell
        Select Case e.Column.Key

            Case "Filtrar"

                ' The code treats e.Value as the value before the edit: False means the box is
                ' being ticked, so the field is added, and True means it is being cleared. Edits
                ' to any other column fall through with no effect.
                If e.Value = False Then
                    InsertFilterCriteriaFields(CStr(grxFields.GetValue("Field")))
                Else
                    DeleteFilterCriteriaFields(CStr(grxFields.GetValue("Field")))
                End If
                RaiseEvent ApplyChanges()
            Case "Resultado"
                If e.Value = False Then
                    InsertFilterResultsFields(CStr(grxFields.GetValue("Field")))
                Else
                    DeleteFilterResultsFields(CStr(grxFields.GetValue("Field")))
                    ' Only result removals are recorded; criteria removals instead raise
                    ' ApplyChanges.
                    hstDeletedFields(grxFields.GetValue("Field")) = grxFields.GetValue("Field")
                End If
                ' Set on both adding and removing, and never reset in this class.
                ResultUpdated = True
        End Select
    End Sub
#End Region
End Class
