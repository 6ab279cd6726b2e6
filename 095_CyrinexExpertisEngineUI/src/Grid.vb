' Grid binds a DataTable to a Janus grid and takes part in the engine's INeedData protocol, so a
' data manager can load it, collect its changes and link it to a parent. By default the data
' manager fills it through SetData, and ReQuery only refilters the bound table. With
' RequeryManually set, ReQuery loads rows itself through BE.DataEngine into the cached
' mdttCurrentData instead. For detail grids with ParentData, new rows are tied to the parent's
' current row through the hidden Guid columns __Exp_PF__ (a row's own ID) and __Exp_CF__ (its
' parent's ID); the RowChanging and RowChanged handlers set these, and the view filter is narrowed
' to match. Entity and field security from the session descriptor turns off add, edit and delete
' and hides or locks columns. Cell edits run business rules through the data manager and write the
' returned values back.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.Security
Imports System.ComponentModel
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine.UI.Activation
Imports Cyrinex.Expertis.Engine.Services

<ToolboxBitmap(GetType(Grid))> _
Partial Public Class Grid
    Inherits GridBase
    Implements IProviderControl
    Implements INeedData
    Implements ISecurity
    Implements IChangeSender

    'parecido al Datarefmanager para los cuadros de dialogo no ligados a un datasource

    Private mNeededData As RelatedData
    ''' <summary>
    ''' Set through the DataManager property; it binds edit events on the first manual load and runs
    ''' the business rules in InvokeBusinessRules.
    ''' </summary>
    Private mDataManager As IDataManager
    Private mstrPrimaryDataFields As String
    Private mstrSecondaryDataFields As String
    ''' <summary>
    ''' True unless RequeryManually is set. When True, ReQuery only refilters what the data manager
    ''' supplied. When False, the grid loads its own rows and NeededData returns Nothing.
    ''' </summary>
    Private mCanRetrive As Boolean = True
    ''' <summary>
    ''' Cache for manual mode, filled by RetrieveData(IFilter). Reading UpdatedData or calling
    ''' CancelData clears it, so the next ReQuery fetches from the engine again.
    ''' </summary>
    Private mdttCurrentData As DataTable
    Private mUpdateOrder As Integer
    ''' <summary>
    ''' Parent provider for detail grids; RowChanging, RowChanged and UpdatedData all depend on it
    ''' being set.
    ''' </summary>
    Private mParentData As INeedData
    ''' <summary>
    ''' Child-side and parent-side field names, paired by index and handed to SetCurrentLink and
    ''' UpdatedData.
    ''' </summary>
    Private mLinkFields() As String
    Private mParentLinkFields() As String

    'Campos agregados por las ventanas detalle 
    'Conteniene el ID del ROW quu pertenece a la ventana padre
    Const ParentLink As String = "__Exp_CF__"
    'Conteniene el ID del ROW propio
    Const RowID As String = "__Exp_PF__"

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Child mode is the default that ShouldSerializeRelationMode and ResetRelationMode compare
        ' against.
        mNeededData = New RelatedData(RelationMode.ChildMode)
    End Sub

#Region "INeedData"

    ''' <summary>
    ''' The grid's own Filter and the argument are combined into one filter. For example, a grid
    ''' Filter with one item plus a non-null argument gives fltBase both conditions; with neither,
    ''' fltBase is empty.
    ''' </summary>
    Public Sub ReQuery(ByVal filter As IFilter)
        ' Filter completo
        Dim fltBase As New Filter
        If Me.Filter.Count <> 0 Then
            fltBase.Add(Me.Filter)
        End If
        If Not filter Is Nothing Then
            fltBase.Add(filter)
        End If
        ' Clear de la grilla fuente solo si no es re-query manual 

        If mCanRetrive Then
            Dim e As New EventArgs
            OnFormattingColumns(e)
            ' Nothing is reloaded here: only the RowFilter of the bound table's default view is
            ' recomposed, and Refetch redraws with it inside the formatting and loaded events.
            If Me.DataSource IsNot Nothing Then
                Dim fc As New AdoFilterComposer
                CType(DataSource, DataTable).DefaultView.RowFilter = fc.ComposeFilter(fltBase)
            End If
            MyBase.Refetch()

            OnColumnsFormatted(e)
            OnRecordsLoaded(e)
        Else
            ' In manual mode the rows come from the cache, or from the engine if the cache is
            ' empty or has no match.
            Me.RetrieveData(fltBase)
        End If
    End Sub

    Public Sub ReQuery()
        ReQuery(Nothing)
    End Sub

    ''' <summary>
    ''' Both parameters are ByRef. If target is Nothing, it simply becomes the source table.
    ''' Otherwise the row handlers are detached first, so imported rows do not run the parent-link
    ''' logic; RetrieveData(DataTable) attaches them again afterwards.
    ''' </summary>
    Private Sub ImportRows(ByRef target As DataTable, ByRef source As DataTable)
        If target Is Nothing Then
            target = source

        Else
            RemoveHandler target.RowChanging, AddressOf RowChanging
            RemoveHandler target.RowChanged, AddressOf RowChanged

            For i As Integer = 0 To source.Rows.Count - 1
                target.ImportRow(source.Rows(i))
            Next

        End If
    End Sub

    Private Sub RetrieveData(ByVal filter As IFilter)
        ' On the first load, the table takes the control's name and gets the filter as its view
        ' filter plus the check column. Edit events are bound only here, because later calls reuse
        ' this same table.
        If mdttCurrentData Is Nothing Then

            Dim eng As New BE.DataEngine

            mdttCurrentData = eng.RetrieveData(mNeededData.ViewName, Nothing, filter, Nothing, False)

            mdttCurrentData.TableName = Me.Name

            mdttCurrentData.DefaultView.RowFilter = filter.Compose(New AdoFilterComposer)
            AddCheckColumnToDataSource(mdttCurrentData, filter)

            If (Not mDataManager Is Nothing) Then
                mDataManager.BindEditEvents(mdttCurrentData)
            End If

        Else
            Dim totalFilter As IFilter
            Dim parentID As Guid

            ' On a reload with a parent, a condition on __Exp_CF__ is added. It is only added when
            ' the table already has that column and the parent row has an ID; GetCurrentID(False)
            ' never creates one.
            If Me.ParentData Is Nothing Then
                totalFilter = filter

            Else
                If mdttCurrentData.Columns.Contains(ParentLink) Then
                    parentID = Me.ParentData.GetCurrentID(False)

                    If parentID.Equals(Guid.Empty) Then
                        totalFilter = filter

                    Else
                        ' Example: a filter "A = 1" and parent ID g give an And filter of "A = 1"
                        ' and __Exp_CF__ = g.
                        totalFilter = New Filter(FilterUnionOperator.And)

                        If filter IsNot Nothing Then
                            CType(totalFilter, Filter).Add(filter)
                        End If
                        CType(totalFilter, Filter).Add(New GuidFilterItem(ParentLink, parentID))

                    End If
                Else
                    totalFilter = filter
                End If
            End If

            If Not totalFilter Is Nothing Then
                mdttCurrentData.DefaultView.RowFilter = totalFilter.Compose(New AdoFilterComposer)
            End If

            ' When nothing cached matches, rows are fetched with the plain filter, without the
            ' parent condition, and appended. Existing cached rows stay, so the cache grows across
            ' requeries.
            If mdttCurrentData.DefaultView.Count = 0 Then
                Dim eng As New BE.DataEngine
                Dim oTmp As DataTable

                oTmp = eng.RetrieveData(mNeededData.ViewName, Nothing, filter, Nothing, False)
                AddCheckColumnToDataSource(oTmp, filter)
                ImportRows(mdttCurrentData, oTmp)

            End If
        End If

        Me.RetrieveData(mdttCurrentData)
    End Sub

    ''' <summary>
    ''' Removing before adding leaves exactly one subscription of each handler, however often the
    ''' same table is bound again; RemoveHandler for a handler that is not attached does nothing.
    ''' </summary>
    Private Sub RetrieveData(ByVal data As DataTable)
        RemoveHandler data.RowChanged, AddressOf RowChanged
        RemoveHandler data.RowChanging, AddressOf RowChanging

        AddHandler data.RowChanging, AddressOf RowChanging
        AddHandler data.RowChanged, AddressOf RowChanged

        Me.DataSource = data
    End Sub

    <Browsable(False)> ReadOnly Property CanRetrive() As Boolean
        Get
            Return mCanRetrive
        End Get
    End Property

    <Category("Expertis")> _
    Public Property EntityName() As String Implements IProviderControl.EntityName
        Get
            ' If reading the name throws, the getter returns Nothing.
            Try
                EntityName = mNeededData.EntityName
            Catch
            End Try
        End Get
        Set(value As String)

            ' A new entity reloads its restriction from the session and applies it straight away.
            mNeededData.EntityName = value
            GetSecurity()
            ApplySecurity()

        End Set
    End Property

    ''' <summary>
    ''' Valor que la grilla entrega a sus ventanas enlazadas
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Category("Expertis")> _
    Public Property PrimaryDataFields() As String Implements IProviderControl.PrimaryDataFields
        Get
            Return mstrPrimaryDataFields
        End Get
        Set(ByVal Value As String)
            mstrPrimaryDataFields = Value
            If Not mstrPrimaryDataFields Is Nothing Then
                ' For example "A;B" becomes {"A", "B"}. Setting Nothing leaves the earlier array
                ' in RelatedData unchanged.
                mNeededData.PrimaryDataFields = mstrPrimaryDataFields.Split(";"c)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Valor que recibe esta grilla de la ventana pariente
    ''' Las columnas que se ven en este control con esta propiedad seteada deben ser readonly
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <Category("Expertis")> _
    Public Property SecondaryDataFields() As String Implements IProviderControl.SecondaryDataFields
        Get
            Return mstrSecondaryDataFields
        End Get
        Set(ByVal Value As String)
            mstrSecondaryDataFields = Value
            If Not mstrSecondaryDataFields Is Nothing Then
                mNeededData.SecondaryDataFields = mstrSecondaryDataFields.Split(";"c)
            End If
        End Set
    End Property

    <Category("Expertis")> _
    Public Property ViewName() As String Implements IProviderControl.ViewName
        Get
            Try
                ViewName = mNeededData.ViewName
            Catch
            End Try
        End Get
        Set(ByVal Value As String)
            ' The view name is also given to SourceMenuText.
            mNeededData.ViewName = Value
            SourceMenuText = Value
        End Set
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property DataManager() As IDataManager Implements INeedData.DataManager
        Get
            ' The getter returns the containing form converted to IDataManager, not the value last
            ' assigned.
            Return Me.FindForm
        End Get
        Set(ByVal Value As IDataManager)
            mDataManager = Value

            'Si el modo de seguridad es el DataManager hay que setearlo
            If ExpertisApp.SessionDescriptor.SecurityMode = SecurityMode.Form Then
                ' In Form security mode, a read-only data manager forces the grid read-only. This
                ' can only tighten the restriction, never loosen it.
                If Not mDataManager Is Nothing AndAlso mDataManager.Restriction = EntityRestriction.READONLY Then
                    Me.m_Restriction = EntityRestriction.READONLY
                    ApplySecurity()
                End If
            End If
        End Set
    End Property

    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Private ReadOnly Property INeedData_Name() As String Implements INeedData.Name
        Get
            Return MyBase.Name
        End Get
    End Property

    Private ReadOnly Property INeedData_NeededData(ByVal action As DataProviderActions) As RelatedData Implements INeedData.NeededData
        Get
            Return NeededData(action)
        End Get
    End Property

    Public ReadOnly Property NeededData(Optional ByVal action As DataProviderActions = DataProviderActions.Both) As RelatedData
        Get
            ' Returns Nothing in manual mode or when RelatedData fails validation, so the data
            ' manager loads nothing for this grid. With And, Validate is called even in manual
            ' mode.
            If mCanRetrive And mNeededData.Validate Then
                Return mNeededData
            End If
        End Get
    End Property

    <Browsable(False)> _
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property UpdatedData() As UpdatedData Implements INeedData.UpdatedData
        Get
            ' Len is used as a Boolean here, so an empty entity name gives Nothing.
            If Len(mNeededData.EntityName) Then
                Dim oUpd As New UpdatedData
                oUpd.EntityName = mNeededData.EntityName
                ' Si esta en nuevo es la propia fila (id no valido)
                oUpd.ID = ID
                oUpd.Data = GetUpdateDataTable()
                oUpd.UpdateOrder = mUpdateOrder
                ' Reading this property clears the manual cache as a side effect.
                mdttCurrentData = Nothing

                ' Without a parent, the link pairs come from SecondaryDataFields and
                ' PrimaryDataFields. With a parent, they come from LinkFields and
                ' ParentLinkFields, along with the parent's ID.
                If Me.ParentData Is Nothing Then
                    oUpd.LinkFields = mNeededData.SecondaryDataFields
                    oUpd.ParentLinkFields = mNeededData.PrimaryDataFields

                Else

                    oUpd.ParentDataID = Me.ParentData.ID

                    oUpd.LinkFields = LinkFields
                    oUpd.ParentLinkFields = ParentLinkFields

                End If

                ' No changes means GetChanges returned Nothing, and so this property returns
                ' Nothing too.
                If Not oUpd.Data Is Nothing Then
                    Return oUpd
                End If
            End If
        End Get

    End Property

    Public Sub CancelData() Implements INeedData.CancelData
        mdttCurrentData = Nothing
    End Sub

    Private Function GetDataTable() As DataTable

        Dim oTable As DataTable = Nothing

        ' Only DataTable and DataView sources are recognised; any other source gives Nothing.
        If TypeOf Me.DataSource Is DataTable Then
            oTable = CType(Me.DataSource, DataTable)

        ElseIf TypeOf Me.DataSource Is DataView Then
            oTable = CType(Me.DataSource, DataView).Table

        End If

        Return oTable
    End Function

    Private Function GetDataRow() As DataRow

        ' Gives Nothing when the current grid row is bound to neither a DataRow nor a DataRowView.
        If TypeOf Me.GetRow.DataRow Is DataRow Then
            Return CType(Me.GetRow.DataRow, DataRow)

        ElseIf TypeOf Me.GetRow.DataRow Is DataRowView Then
            Return CType(Me.GetRow.DataRow, DataRowView).Row

        End If

    End Function

    ''' <summary>
    ''' Obtiene los valores a actualizar.
    ''' </summary>
    ''' <returns>DataTable</returns>
    ''' <remarks></remarks>
    Private Function GetUpdateDataTable() As DataTable
        Dim oTable As DataTable = GetDataTable()
        If oTable IsNot Nothing Then
            ' GetChanges copies only the added, modified and deleted rows, or returns Nothing when
            ' there are none.
            Return oTable.GetChanges
        Else
            Return Nothing
        End If
    End Function

    Public Sub SetData(ByVal action As DataProviderActions, ByVal data As System.Data.DataTable) Implements INeedData.SetData
        ' The check column is built from the grid's own Filter, not a requery filter.
        AddCheckColumnToDataSource(data, Me.Filter)
        ' Si no quiere ser retrived, es un detalle
        If Not mCanRetrive And Not mdttCurrentData Is Nothing Then
            ' The cache is replaced only in manual mode and only when it already exists.
            mdttCurrentData = data
        End If
        Me.RetrieveData(data)
    End Sub

    Public Sub BusinessCalled() Implements INeedData.BusinessCalled
        ' El Pk del row ya se seteó en el returndata, y el estado se actualiza a browse
        ' cuando se hace el action local
    End Sub

    Public ReadOnly Property BusinessRulesByDataManager() As Boolean Implements INeedData.BusinessRulesByDataManager
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Obtiene/Asigna el ID del REgistro seleccionado
    ''' </summary>
    ''' <remarks>Find y Edit</remarks>
    Public Function GetCurrentID(Optional ByVal generate As Boolean = True) As Guid Implements INeedData.GetCurrentID

        ' With generate True, a missing __Exp_PF__ column is added and an empty cell gets a new
        ' Guid. Without a table or current row, or when generate is False and no ID exists, the
        ' default Guid.Empty is returned.
        Dim oTable As DataTable = GetDataTable()

        If oTable IsNot Nothing Then

            Dim oRow As DataRow = GetDataRow()
            Dim oCol As DataColumn

            If oTable.Columns.Contains(RowID) Then
                oCol = oTable.Columns(RowID)

            ElseIf generate Then
                oCol = oTable.Columns.Add(RowID, GetType(Guid))

            End If

            If oRow IsNot Nothing AndAlso oCol IsNot Nothing Then
                If oRow.IsNull(oCol) Then
                    If generate Then
                        oRow(oCol) = Guid.NewGuid()
                        Return CType(oRow(oCol), Guid)
                    End If

                Else
                    Return CType(oRow(oCol), Guid)

                End If
            End If
        End If
    End Function

    Public Sub SetCurrentLink(ByVal parentLinkFields() As String, ByVal linkFields() As String, ByRef row As System.Data.DataRow) Implements INeedData.SetCurrentLink

        Dim oRow As DataRow = GetDataRow()
        ' With the default generate True, this ID is only empty when there is no bound table or
        ' current row.
        Dim oParentId As Guid = GetCurrentID()

        ' Si no esta en Nuevo, llena un row nuevo
        If oParentId.Equals(Guid.Empty) Then

            ' Captura los valores del GroupHeader con el nombre de los campos padre
            For i As Integer = 0 To parentLinkFields.GetLength(0) - 1
                ' Values pair by index, so linkFields needs at least as many entries as
                ' parentLinkFields; for example {"A"} and {"B"} copy parent A into child B.
                row.Item(linkFields.GetValue(i)) = CObj(oRow(parentLinkFields(i)))
            Next

        Else
            ' Llena el pk de la columna PL con el valor del pk padre
            row.Item(ParentLink) = oRow.Item(RowID)
        End If
    End Sub

    Private ReadOnly Property ID() As Integer Implements INeedData.ID
        Get
            ' The hash code of this instance identifies the provider to the data manager.
            Return Me.GetHashCode
        End Get
    End Property

    <Browsable(False)> _
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property ParentData() As INeedData Implements INeedData.ParentData
        Get
            Return mParentData
        End Get

        Set(ByVal Value As INeedData)
            mParentData = Value
        End Set
    End Property

    <Browsable(False)> _
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property LinkFields() As String() Implements INeedData.LinkFields
        Get
            Return mLinkFields
        End Get

        Set(ByVal Value As String())
            mLinkFields = Value
        End Set
    End Property

    <Browsable(False)> _
       <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property ParentLinkFields() As String() Implements INeedData.ParentLinkFields
        Get
            Return mParentLinkFields
        End Get

        Set(ByVal Value As String())
            mParentLinkFields = Value
        End Set
    End Property

    <DefaultValue(GetType(Integer), "0")> _
    <Category("Expertis")> _
    Public Property UpdateOrder() As Integer Implements INeedData.UpdateOrder
        Get
            Return mUpdateOrder
        End Get

        Set(ByVal Value As Integer)
            mUpdateOrder = Value
        End Set
    End Property

    'Verifica el cambio de un ROW
    Private Sub RowChanged(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs)
        'Solo procesa el evento en el registro nuevo (edicion)
        If (e.Action = DataRowAction.Add) AndAlso Not mParentData Is Nothing Then
            '  Si el Row está en Nuevo debe setear la PL al ID de la cabecera
            mParentData.SetCurrentLink(Me.ParentLinkFields, Me.LinkFields, e.Row)
        End If
    End Sub

    ''' <summary>
    ''' Before a new row is committed to a detail grid, the parent is asked for its ID, creating one
    ''' if needed. The __Exp_CF__ column is added on demand, so the parent's SetCurrentLink, called
    ''' from RowChanged, has somewhere to write.
    ''' </summary>
    Private Sub RowChanging(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs)
        Dim oPLValue As Guid
        Dim oTable As DataTable
        Dim strFilter As String

        'Solo procesa el evento en el registro nuevo (edicion)
        If e.Action = DataRowAction.Add Then

            If Not mParentData Is Nothing Then

                oPLValue = mParentData.GetCurrentID(True)

                If Not oPLValue.Equals(Guid.Empty) Then

                    oTable = CType(sender, DataTable)

                    '  Si el Row está en Nuevo debe setear la PL al ID de la cabecera
                    If Not oTable.Columns.Contains(ParentLink) Then
                        oTable.Columns.Add(ParentLink, GetType(Guid))
                    End If

                    strFilter = AdoFilterComposer.ComposeGuidFilter(ParentLink, FilterOperator.Equal, oPLValue)

                    ' The parent condition is ORed into any existing filter; for example "A = 1"
                    ' becomes "A = 1 or (cond)". The Contains check keeps the same condition from
                    ' being appended twice.
                    If Len(GetDataTable.DefaultView.RowFilter) = 0 Then
                        GetDataTable.DefaultView.RowFilter = strFilter

                    Else
                        If Not GetDataTable.DefaultView.RowFilter.Contains(strFilter) Then
                            GetDataTable.DefaultView.RowFilter += " or (" & strFilter & ")"
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Security is applied again once a layout has loaded, so the column restrictions act on the
    ''' columns as the layout left them.
    ''' </summary>
    Private Sub Grid_LayoutLoad(ByVal sender As Object, ByVal e As EventArgs) Handles Me.LayoutLoad
        ApplySecurity()
    End Sub

    Private Sub Grid_RecordAdded(ByVal sender As Object, ByVal e As EventArgs) Handles Me.RecordAdded
        ' In a detail grid, a refetch checks the added row against the parent-link view filter.
        If Not Me.ParentData Is Nothing Then
            Me.Refetch()
        End If
    End Sub

#End Region


#Region "Seguridad"

    Private Function GetFieldRestriction(ByVal fieldName As String) As FieldRestriction
        Dim restriction As FieldRestriction = FieldRestriction.NoRestriction
        ' With no field security loaded, or an empty field name, the result is NoRestriction.
        If Not m_FieldSecurity Is Nothing AndAlso Not String.IsNullOrEmpty(fieldName) Then
            restriction = CType(m_FieldSecurity(fieldName), FieldRestriction)
        End If
        Return restriction
    End Function

    Private Sub ApplySecurity()
        ' The restrictions are flags tested with And. FORMPROHIBITED only blocks adding and skips
        ' the other checks. The code only switches permissions off and never back on.
        If m_Restriction And EntityRestriction.FORMPROHIBITED Then
            AllowAddNew = InheritableBoolean.False
        Else

            If m_Restriction And EntityRestriction.READONLY Then
                AllowEdit = InheritableBoolean.False
                AllowAddNew = InheritableBoolean.False
                AllowDelete = InheritableBoolean.False

            End If
            If m_Restriction And EntityRestriction.NEWPROHIBITED Then
                AllowAddNew = InheritableBoolean.False

            End If
            If m_Restriction And EntityRestriction.DELETEPROHIBITED Then
                AllowDelete = InheritableBoolean.False

            End If

        End If

        ' Field security is loaded, and every column checked, only when the session has an entry
        ' for this entity.
        If Not ExpertisApp.SessionDescriptor Is Nothing AndAlso Not mNeededData.EntityName Is Nothing AndAlso ExpertisApp.SessionDescriptor.Security.ContainsKey(mNeededData.EntityName) Then
            m_FieldSecurity = CType(ExpertisApp.SessionDescriptor.Security(mNeededData.EntityName), EntitySecurity).FieldSecurity
            Dim c As GridEXColumn
            For Each c In Me.Columns
                ApplyColumnSecurity(c)
            Next

        End If

    End Sub

    Private Sub ApplyColumnSecurity(ByVal c As GridEXColumn)
        ' Columns without a DataMember are never restricted. Both Invisible and ReadOnly columns
        ' are also removed from the advanced search columns.
        If Not c.DataMember Is Nothing Then
            Dim securityFieldRestriction As FieldRestriction = GetFieldRestriction(c.DataMember)
            If securityFieldRestriction = FieldRestriction.Invisible Then
                If c.Visible Then
                    c.Visible = False

                End If

                ' lo saco del Search por Columnas
                If AdvSearchColumns(c.Key) IsNot Nothing Then
                    AdvSearchColumns.Remove(AdvSearchColumns(c.Key))
                End If
            ElseIf securityFieldRestriction = FieldRestriction.ReadOnly Then
                If c.EditType <> EditType.NoEdit Then
                    c.EditType = EditType.NoEdit

                End If
                If c.ButtonStyle <> ButtonStyle.NoButton Then
                    c.ButtonStyle = ButtonStyle.NoButton

                End If

                ' lo saco del Search por Columnas
                If AdvSearchColumns(c.Key) IsNot Nothing Then
                    AdvSearchColumns.Remove(AdvSearchColumns(c.Key))
                End If

            End If
        End If
    End Sub

    Protected Overrides Sub OnCurrentCellChanged(ByVal e As EventArgs)
        MyBase.OnCurrentCellChanged(e)

        If Me.CurrentColumn Is Nothing Then Return

        ' Restrictions are checked again on every cell change, so a column's editor cannot come
        ' back while it is in use.
        ApplyColumnSecurity(CurrentColumn)
    End Sub

    ''' <summary>
    ''' Called for its side effect on m_Restriction; it returns the default EntityRestriction.
    ''' Without a session entry, the previous restriction is kept.
    ''' </summary>
    Private Function GetSecurity() As EntityRestriction
        If Not ExpertisApp.SessionDescriptor Is Nothing AndAlso Not mNeededData.EntityName Is Nothing AndAlso ExpertisApp.SessionDescriptor.Security.ContainsKey(mNeededData.EntityName) Then
            m_Restriction = CType(ExpertisApp.SessionDescriptor.Security(mNeededData.EntityName), EntitySecurity).Restriction
        End If
    End Function

    Public ReadOnly Property Restriction() As EntityRestriction Implements ISecurity.Restriction
        Get
            Return m_Restriction
        End Get
    End Property

#End Region

    Public Overrides Property Filter() As Cyrinex.Expertis.Engine.Filter
        Get
            Return MyBase.Filter
        End Get
        Set(ByVal Value As Cyrinex.Expertis.Engine.Filter)
            MyBase.Filter = Value
            ' The filter is also stored in RelatedData, so the data manager applies it when it
            ' loads rows.
            mNeededData.FilterCriteria = Value
        End Set
    End Property

    <Category("Expertis"), DefaultValue(GetType(Boolean), "False")> _
    Public Overrides Property RequeryManually() As Boolean
        Get
            RequeryManually = Not mCanRetrive
        End Get
        Set(ByVal Value As Boolean)
            MyBase.RequeryManually = Value
            ' Stored inverted: manual requery means the data manager does not retrieve.
            mCanRetrive = Not Value
        End Set
    End Property

    ''' <summary>
    ''' The current row's cells are sent keyed by column key, with the changed key's original value
    ''' and its new value. Each returned key is written to a matching grid column, with null
    ''' becoming DBNull, or else to the same-named column of the bound DataRow; any other key is
    ''' ignored.
    ''' </summary>
    Public Sub InvokeBusinessRules(ByVal key As String, ByVal value As Object, ByVal originalValue As Object)

        Dim bcdCall As BusinessCallData
        Dim sender As BusinessData
        Dim oCell As GridEXCell
        Dim dr As DataRow
        Dim sKey As String

        ' With no entity name there are no rules to call, so nothing happens.
        If Len(EntityName) > 0 Then
            ' Crea el objeto de negocios
            bcdCall = New BusinessCallData

            ' Carga los valores actuales de todos los campos de la ventana
            For Each oCell In Me.GetRow.Cells
                bcdCall.CurrentData(oCell.Column.Key) = oCell.Value
            Next

            ' Pone el valor original del campo que origina la llamada
            If originalValue Is Nothing Then
            Else
                bcdCall.CurrentData.Item(key) = originalValue
            End If

            ' Pone el nuevo valor del campo que origina la llamada
            bcdCall.NewData.Item(key) = value

            ' Llama a la lógica de negocios
            sender = mDataManager.CallBusinessRules(EntityName, bcdCall, Nothing)

            ' Updatea los valores que retornó
            If Not sender Is Nothing Then
                dr = GetDataRow()

                For Each sKey In sender.Keys
                    If Me.Columns.Contains(sKey) Then
                        Me.SetValue(sKey, If(sender(sKey), DBNull.Value))
                    ElseIf Not dr Is Nothing AndAlso dr.Table.Columns.Contains(sKey) Then
                        dr(sKey) = CObj(sender(sKey))
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' A string initial value is converted to the DataTable column's type before the rules run; for
    ''' example "12" in an Int32 column becomes 12. Any exception, from the conversion or from the
    ''' rules, is shown to the user and cancels the edit.
    ''' </summary>
    Protected Overrides Sub OnUpdatingCell(ByVal e As UpdatingCellEventArgs)

        Try

            MyBase.OnUpdatingCell(e)

            Dim oOldValue As Object = e.InitialValue

            ' Si los datos vienen como string, los convierto en el tipo de la propiedad a machear (no la del DataSource)
            If TypeOf oOldValue Is String Then
                If Not String.IsNullOrEmpty(CStr(oOldValue)) AndAlso Not String.IsNullOrEmpty(e.Column.DataMember) Then
                    Dim tbl As DataTable = GetDataTable()
                    If Not tbl Is Nothing AndAlso tbl.Columns.Contains(e.Column.DataMember) Then
                        oOldValue = Convert.ChangeType(oOldValue, tbl.Columns(e.Column.DataMember).DataType)
                    End If
                End If
            End If

            ' Invoca la lógica de negocios
            If Not e.Cancel Then
                InvokeBusinessRules(e.Column.Key, e.Value, oOldValue)
            End If

        Catch oEx As Exception
            MessageBox.Show(oEx.Message, ExpertisApp.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
        End Try

    End Sub


    ''' <summary>
    ''' Retorna los registros checkeados
    ''' </summary>
    ''' <remarks></remarks>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    <Browsable(False)> _
    Public Overrides ReadOnly Property CheckedRecords() As System.Data.DataTable
        Get
            Dim dt As DataTable = MyBase.CheckedRecords
            ' The checked rows are returned under the entity's name.
            If dt IsNot Nothing Then dt.TableName = EntityName
            Return dt
        End Get
    End Property

    ''' <summary>
    ''' Modo en que actualizará los ROwS DE ESTA GRILLA
    ''' </summary>
    ''' <remarks></remarks>
    <Category("Expertis"), DefaultValue(GetType(RelationMode), "ChildMode")> _
    Public Property RelationMode() As RelationMode
        Get
            Return Me.mNeededData.RelationMode
        End Get
        Set(ByVal Value As RelationMode)
            Me.mNeededData.RelationMode = Value
        End Set
    End Property
    Private Function ShouldSerializeRelationMode() As Boolean
        ' Only values other than ChildMode are written by the designer, and Reset restores
        ' ChildMode.
        Return Me.mNeededData.RelationMode <> RelationMode.ChildMode
    End Function
    Private Sub ResetRelationMode()
        Me.mNeededData.RelationMode = RelationMode.ChildMode
    End Sub

    Protected Overrides Sub OnColumnVisibleChanging(ByVal e As ColumnActionCancelEventArgs)

        ' A hidden column cannot be made visible again while field security marks it Invisible;
        ' the change is cancelled before the base handler sees it.
        If Not e.Column.Visible Then
            ' Por proceso de seguridad los campos de la grilla pueden estar ocultos (y en Invisible)
            ' No Dejamos (a los difíciles que despues nos reclaman) que se cambie la propiedad Visible de la Columna durante la ejecución
            Dim FR As FieldRestriction = GetFieldRestriction(e.Column.DataMember)
            If FR = FieldRestriction.Invisible Then
                e.Cancel = True
            Else
                MyBase.OnColumnVisibleChanging(e)
            End If
        Else
            MyBase.OnColumnVisibleChanging(e)
        End If

    End Sub

#Region "IChangeSender"

    Public Event Change As IChangeSender.ChangeEventHandler Implements IChangeSender.Change
    Protected Overrides Sub OnFirstChange(ByVal e As Janus.Windows.GridEX.RowActionEventArgs)
        MyBase.OnFirstChange(e)
        ' GridEX's first-change notification is passed on as IChangeSender.Change with empty
        ' arguments, after the base handler has run.
        RaiseEvent Change(Me, EventArgs.Empty)
    End Sub

#End Region
End Class
