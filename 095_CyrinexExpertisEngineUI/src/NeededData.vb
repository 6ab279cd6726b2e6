''' <summary>
''' Wraps a RelatedData request (name, view, entity, relation mode, key fields, filter) together
''' with the DataTable loaded for it, and exposes both to a data manager through INeedData. A caller
''' reads NeededData to learn what to fetch, hands back rows through SetData, and later reads
''' UpdatedData to get only the changed rows plus the link fields that tie them to a parent. Parent
''' and child objects are linked through generated Guid columns. GetCurrentID on the parent stamps a
''' "__Exp_PF__" value on its current row, and RowChanged on the child copies that value into
''' "__Exp_CF__" on each row added to the child table. The Data setter moves the RowChanged handler
''' to each new table and clears CurrentRow, so rows never stay attached to a replaced table.
''' </summary>
Public Class NeededData : Implements INeedData

    Public mData As DataTable
    ''' <summary>
    ''' When True, NeededData stops returning the request once SetData has run with an action other
    ''' than None, so the data is fetched only on the first load.
    ''' </summary>
    Public FirstTimeOnly As Boolean = False
    ''' <summary>
    ''' When False, NeededData returns Nothing whatever FirstTimeOnly says.
    ''' </summary>
    Public Retrieve As Boolean = True

    ''' <summary>
    ''' Set by SetData for any action except DataProviderActions.None, and read only by NeededData
    ''' together with FirstTimeOnly.
    ''' </summary>
    Private mSetDataCalled As Boolean
    Private mNeededData As RelatedData
    Private mUpdatedData As UpdatedData
    Private mUpdateOrder As Integer
    Private mParentData As INeedData
    Private mLinkFields() As String
    Private mParentLinkFields() As String
    ''' <summary>
    ''' Row whose values feed children: SetCurrentLink copies its link fields and GetCurrentID gives
    ''' it a "__Exp_PF__" key. It is reset to Nothing whenever Data is replaced.
    ''' </summary>
    Private mCurrentRow As DataRow

    Public Sub New()
        MyBase.New()
        ' Starts with an empty RelatedData so that the wrapper properties below can fill in the
        ' request afterwards.
        mNeededData = New RelatedData
    End Sub

    ''' <summary>
    ''' The view name doubles as the name; the entity is set afterwards (EntityName). No relation
    ''' fields or filter are set.
    ''' </summary>
    Public Sub New(ByVal viewNameValue As String)
        ' Passing Nothing for the relation mode gives the enum its default (zero) value.
        Me.New(viewNameValue, viewNameValue, Nothing, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Public Sub New(ByVal viewNameValue As String, ByVal entityNameValue As String)
        Me.New(viewNameValue, viewNameValue, entityNameValue, Nothing, Nothing, Nothing, Nothing)
    End Sub

    Public Sub New(ByVal viewNameValue As String, ByVal relationModeValue As RelationMode, ByVal primaryDataFieldsArray As String(), ByVal secondaryDataFieldsArray As String())
        Me.New(viewNameValue, viewNameValue, Nothing, relationModeValue, Nothing, primaryDataFieldsArray, secondaryDataFieldsArray)
    End Sub

    Public Sub New(ByVal nameValue As String, ByVal viewNameValue As String, ByVal entityNameValue As String, ByVal relationModeValue As RelationMode, ByVal filterObject As Filter, ByVal primaryDataFieldsArray As String(), ByVal secondaryDataFieldsArray As String())
        ' Every wrapper property below reads and writes this one RelatedData, so setting Name,
        ' ViewName or Filter after construction changes the request directly.
        mNeededData = New RelatedData(nameValue, viewNameValue, entityNameValue, primaryDataFieldsArray, secondaryDataFieldsArray)
        mNeededData.RelationMode = relationModeValue
        mNeededData.FilterCriteria = filterObject
    End Sub

    Public Property Name() As String
        Get
            Return mNeededData.Name
        End Get
        Set(ByVal Value As String)
            mNeededData.Name = Value
        End Set
    End Property

    Public Property ViewName() As String
        Get
            Return mNeededData.ViewName
        End Get
        Set(ByVal Value As String)
            mNeededData.ViewName = Value
        End Set
    End Property

    Public Property EntityName() As String
        Get
            Return mNeededData.EntityName
        End Get
        Set(ByVal Value As String)
            mNeededData.EntityName = Value
        End Set
    End Property

    Public Property RelationMode() As RelationMode
        Get
            Return mNeededData.RelationMode
        End Get
        Set(ByVal Value As RelationMode)
            mNeededData.RelationMode = Value
        End Set
    End Property

    Public Property PrimaryDataFields() As String()
        Get
            Return mNeededData.PrimaryDataFields
        End Get
        Set(ByVal Value As String())
            mNeededData.PrimaryDataFields = Value
        End Set
    End Property

    Public Property SecondaryDataFields() As String()
        Get
            Return mNeededData.SecondaryDataFields
        End Get
        Set(ByVal Value As String())
            mNeededData.SecondaryDataFields = Value
        End Set
    End Property

    Public Property Filter() As Filter
        Get
            Return mNeededData.FilterCriteria
        End Get
        Set(ByVal Value As Filter)
            mNeededData.FilterCriteria = Value
        End Set
    End Property

    Public Sub BusinessCalled() Implements INeedData.BusinessCalled
        ' NO HACER NADA
    End Sub

    Private _DataManager As IDataManager
    Public Overridable Property DataManager() As IDataManager Implements INeedData.DataManager
        Get
            Return _DataManager
        End Get
        Set(ByVal value As IDataManager)
            _DataManager = value
        End Set
    End Property

    Private ReadOnly Property INeedData_Name() As String Implements INeedData.Name
        Get
            Return mNeededData.Name
        End Get
    End Property

    Private ReadOnly Property INeedData_NeededData(ByVal action As DataProviderActions) As RelatedData Implements INeedData.NeededData
        Get
            ' The action is passed through, but the Friend property does not use it.
            Return NeededData(action)
        End Get
    End Property

    Friend ReadOnly Property NeededData(Optional ByVal action As DataProviderActions = DataProviderActions.None) As RelatedData
        Get
            ' The empty branch lets the getter fall through and return Nothing once FirstTimeOnly
            ' is set and data has been loaded; otherwise the request is returned only when
            ' Retrieve is True. Example: with FirstTimeOnly True, the first read returns the
            ' request; after SetData with a non-None action, the next read returns Nothing.
            If Me.FirstTimeOnly And mSetDataCalled Then
            Else
                If Retrieve Then Return mNeededData
            End If
        End Get
    End Property

    Public Overridable Sub SetData(ByVal action As DataProviderActions, ByVal dataTableObject As DataTable) Implements INeedData.SetData
        ' Goes through the Data setter so the RowChanged handler follows the new table and
        ' CurrentRow is cleared.
        Me.Data = dataTableObject
        ' A None action loads rows without counting as the first load for FirstTimeOnly.
        If (action <> DataProviderActions.None) Then mSetDataCalled = True
    End Sub

    Public ReadOnly Property BusinessRulesByDataManager() As Boolean Implements INeedData.BusinessRulesByDataManager
        Get
            Return True
        End Get
    End Property

    Public Sub CancelData() Implements INeedData.CancelData

    End Sub

    ReadOnly Property UpdatedData() As UpdatedData Implements INeedData.UpdatedData
        Get
            ' Returns Nothing when no table is loaded or when GetChanges finds no added, modified
            ' or deleted rows.
            If Me.Data Is Nothing Then Exit Property
            Dim changes As DataTable = Me.Data.GetChanges
            If changes Is Nothing Then Exit Property
            ' One UpdatedData object is created lazily, then refreshed in place on each later
            ' read.
            If mUpdatedData Is Nothing Then mUpdatedData = New UpdatedData
            mUpdatedData.ID = ID
            mUpdatedData.UpdateOrder = mUpdateOrder
            mUpdatedData.EntityName = Me.EntityName
            mUpdatedData.Data = changes
            ' Without a parent object, the relation comes from this request's own key fields:
            ' SecondaryDataFields is the local side and PrimaryDataFields the parent side. With a
            ' parent, the explicitly set LinkFields and ParentLinkFields are used, plus the
            ' parent's ID.
            If mParentData Is Nothing Then
                mUpdatedData.LinkFields = Me.SecondaryDataFields
                mUpdatedData.ParentLinkFields = Me.PrimaryDataFields
            Else
                mUpdatedData.ParentDataID = mParentData.ID
                mUpdatedData.LinkFields = mLinkFields
                mUpdatedData.ParentLinkFields = mParentLinkFields
            End If
            Return mUpdatedData
        End Get
    End Property

    Public Function GetCurrentID(Optional ByVal generate As Boolean = True) As Guid Implements INeedData.GetCurrentID
        ' With no current row the function reaches its end without a Return and yields Guid.Empty,
        ' which a child's RowChanged reads as having no parent key.
        If Not mCurrentRow Is Nothing Then
            Dim myCurrentRow As DataRow = mCurrentRow

            ' The key column is added on demand, so existing rows hold DBNull until they become
            ' current and are asked for their ID. Example: the first call adds the column and
            ' assigns a new Guid to the row; a second call on the same row returns that same Guid.
            If Not mData.Columns.Contains("__Exp_PF__") Then
                mData.Columns.Add("__Exp_PF__", GetType(System.Guid))
            End If
            If myCurrentRow.IsNull("__Exp_PF__") Then
                myCurrentRow("__Exp_PF__") = System.Guid.NewGuid()
            End If
            Return CType(myCurrentRow("__Exp_PF__"), System.Guid)
        End If
    End Function

    Public Sub SetCurrentLink(ByVal parentLinkFields() As String, ByVal linkFields() As String, ByRef row As DataRow) Implements INeedData.SetCurrentLink
        ' Fields are paired by position: parentLinkFields(i) of the current row is copied into
        ' linkFields(i) of the given row. linkFields needs at least as many entries as
        ' parentLinkFields, and CurrentRow must be set.
        For i As Integer = 0 To parentLinkFields.GetLength(0) - 1
            row.Item(linkFields.GetValue(i)) = mCurrentRow(parentLinkFields(i))
        Next
    End Sub

    Private ReadOnly Property ID() As Integer Implements INeedData.ID
        Get
            ' The object's hash code identifies this instance, and children put it into their
            ' UpdatedData as ParentDataID.
            Return Me.GetHashCode
        End Get
    End Property

    Public Property ParentData() As INeedData Implements INeedData.ParentData
        Get
            Return mParentData
        End Get
        Set(ByVal Value As INeedData)
            mParentData = Value
        End Set
    End Property

    Public Property LinkFields() As String() Implements INeedData.LinkFields
        Get
            Return mLinkFields
        End Get
        Set(ByVal Value As String())
            mLinkFields = Value
        End Set
    End Property

    Public Property ParentLinkFields() As String() Implements INeedData.ParentLinkFields
        Get
            Return mParentLinkFields
        End Get
        Set(ByVal Value As String())
            mParentLinkFields = Value
        End Set
    End Property

    Private Sub RowChanged(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs)
        ' Only added rows are linked; changes, deletions and commits leave "__Exp_CF__" as it is.
        If e.Action = DataRowAction.Add Then
            If Not mParentData Is Nothing Then
                Dim parentID As Guid = mParentData.GetCurrentID()
                ' An empty Guid means the parent has no current row, so the new row stays
                ' unlinked.
                If parentID.Equals(System.Guid.Empty) Then Return

                ' The column is created on the first linked add, so rows added earlier hold DBNull
                ' in it.
                If Not Data.Columns.Contains("__Exp_CF__") Then
                    Data.Columns.Add("__Exp_CF__", GetType(Guid))
                End If
                e.Row("__Exp_CF__") = parentID
            End If
        End If
    End Sub

    Public Property CurrentRow() As DataRow
        Get
            Return mCurrentRow
        End Get
        Set(ByVal Value As DataRow)
            mCurrentRow = Value
        End Set
    End Property

    Public Property Data() As DataTable
        Get
            Return mData
        End Get
        Set(ByVal Value As DataTable)
            ' Detaching from the old table first stops a replaced table from still raising
            ' RowChanged on this object.
            If mData IsNot Nothing Then RemoveHandler mData.RowChanged, AddressOf RowChanged
            mData = Value
            ' The old current row belongs to the previous table, so it is dropped.
            Me.CurrentRow = Nothing
            AddHandler mData.RowChanged, AddressOf RowChanged
        End Set
    End Property

    ''' <summary>
    ''' Copied into UpdatedData.UpdateOrder each time UpdatedData is read.
    ''' </summary>
    Public Property UpdateOrder() As Integer Implements INeedData.UpdateOrder
        Get
            Return mUpdateOrder
        End Get
        Set(ByVal Value As Integer)
            mUpdateOrder = Value
        End Set
    End Property

End Class
