' Exposes a DataTable to WinForms data binding through IBindingList, and to the containing form's
' data manager through INeedData. SetData stores the table and its default view, ensures at least
' one row, accepts changes and raises a Reset. Binding then reads Count and Item, which wrap view
' rows in BindingRow objects, while AddNew appends a row and puts the host FormBase into add mode.
' UpdatedData returns the table's pending changes together with the entity name and link fields
' kept in m_NeededData. GetCurrentID and SetCurrentLink tie child rows to the current row, either
' through link field values or through a generated Guid column.
#Region " Option Statements "

Option Explicit On

#End Region

#Region " Imports statements "

Imports System.ComponentModel

#End Region

Public Structure stPrimaryKey
    Dim Field As String
    Dim FieldType As FilterType
End Structure

Partial Public Class SubFormBase
    Implements IBindingList, IProviderControl, INeedData, ISecurity, IFieldSecurity

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Me.BackColor = Color.Transparent
        ' Every ViewName, EntityName and data-field setter writes into this object, so it must
        ' exist before any of them is set.
        m_NeededData = New RelatedData(RelationMode.Empty)

    End Sub

#Region " Fields "

    ''' <summary>
    ''' Set only by SetData. Until then Count is 0 and CopyTo does nothing.
    ''' </summary>
    Protected m_Table As DataTable
    Protected m_DataView As DataView
    ''' <summary>
    ''' Holds the entity, view and link-field description that NeededData validates and UpdatedData
    ''' reads.
    ''' </summary>
    Protected m_NeededData As RelatedData
    ''' <summary>
    ''' Raw semicolon-separated text, kept beside the split array stored in m_NeededData.
    ''' </summary>
    Protected m_PrimaryDataFields As String
    Protected m_SecondaryDataFields As String
    ''' <summary>
    ''' Filled by GetSecurity from the session security entry keyed by EntityName.
    ''' </summary>
    Protected _Restriction As Cyrinex.Expertis.Engine.EntityRestriction
    Private _FieldRestriction As Cyrinex.Expertis.Engine.FieldRestriction

#End Region

#Region " Implementation of IBindingList "

    ''' <summary>
    ''' Rows can be added only through AddNew. Add, Clear, Contains, Insert and IndexOf throw
    ''' NotSupportedException.
    ''' </summary>
    Public Function Add(ByVal value As Object) As Integer Implements IBindingList.Add
        Throw New NotSupportedException()
    End Function

    Public Sub Clear() Implements IBindingList.Clear
        Throw New NotSupportedException()
    End Sub

    Public Function Contains(ByVal value As Object) As Boolean Implements IBindingList.Contains
        Throw New NotSupportedException()
    End Function

    ''' <summary>
    ''' Copies the DataRowView items of the default view, not BindingRow wrappers.
    ''' </summary>
    Public Sub CopyTo(ByVal array As Array, ByVal index As Integer) Implements IBindingList.CopyTo
        If Not m_DataView Is Nothing Then
            Me.m_DataView.CopyTo(array, index)
        End If
    End Sub

    Public ReadOnly Property Count() As Integer Implements IBindingList.Count
        Get
            If Not m_DataView Is Nothing Then
                Return m_DataView.Count
            Else
                Return 0
            End If
        End Get
    End Property

    Public Function GetEnumerator() As System.Collections.IEnumerator Implements IBindingList.GetEnumerator
        If Not m_DataView Is Nothing Then
            Return Me.m_DataView.GetEnumerator
        Else
            Return Nothing
        End If

    End Function

    Public Sub Insert(ByVal index As Integer, ByVal value As Object) Implements IBindingList.Insert
        Throw New NotSupportedException
    End Sub

    Public Function IndexOf(ByVal value As Object) As Integer Implements IBindingList.IndexOf
        Throw New NotSupportedException
    End Function

    ''' <summary>
    ''' Expects a BindingRow and calls Delete on its mDRV row, so the removal shows up later in the
    ''' table's GetChanges.
    ''' </summary>
    Public Sub Remove(ByVal value As Object) Implements IBindingList.Remove
        If Not m_DataView Is Nothing Then
            CType(value, BindingRow).mDRV.Delete()
        End If
    End Sub

    Public Sub RemoveAt(ByVal index As Integer) Implements IBindingList.RemoveAt
        Throw New NotSupportedException
    End Sub

    Public Sub RemoveSort() Implements IBindingList.RemoveSort
        Throw New NotSupportedException
    End Sub

    Public Sub RemoveIndex(ByVal [property] As System.ComponentModel.PropertyDescriptor) Implements IBindingList.RemoveIndex
        Throw New NotSupportedException
    End Sub

    ''' <summary>
    ''' Each read wraps the view row's DataRow in a new BindingRow, so two reads of one index give
    ''' distinct objects. The index follows view order. When no table is set, the getter falls
    ''' through and returns Nothing. Assignments are ignored.
    ''' </summary>
    Public Overloads Property Item(ByVal index As Integer) As Object Implements IBindingList.Item
        Get
            Dim res As Object
            If Not m_Table Is Nothing Then
                res = New BindingRow(m_DataView.Item(index).Row)
                Return res
            End If
        End Get
        Set(ByVal Value As Object)
        End Set
    End Property

    Public ReadOnly Property IsFixedSize() As Boolean Implements IBindingList.IsFixedSize
        Get
            Return False
        End Get
    End Property

    Public ReadOnly Property IsReadOnly() As Boolean Implements IBindingList.IsReadOnly
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property IsSynchronized() As Boolean Implements IBindingList.IsSynchronized
        Get
            If Not m_Table Is Nothing Then
                Return Me.m_Table.Rows.IsSynchronized
            End If
        End Get
    End Property

    Public ReadOnly Property SyncRoot() As Object Implements IBindingList.SyncRoot
        Get
            If Not m_Table Is Nothing Then
                Return Me.m_Table.Rows.SyncRoot
            End If
        End Get
    End Property

    ''' <summary>
    ''' Needs SetData to have run and the control to sit on a FormBase. Otherwise m_Table or the
    ''' DirectCast fails.
    ''' </summary>
    Public Function AddNew() As Object Implements IBindingList.AddNew

        Dim newRow As DataRow = m_Table.NewRow()
        m_Table.Rows.Add(newRow)
        ' The reported index is the table position. For example, a 3-row table grows to 4 rows and
        ' reports index 3. This matches the view position only while the default view is unsorted
        ' and unfiltered.
        OnListChanged(New System.ComponentModel.ListChangedEventArgs(System.ComponentModel.ListChangedType.ItemAdded, Me.m_Table.Rows.Count - 1))

        DirectCast(Me.FindForm, FormBase).RecordsState = RecordsState.AddNew

        Return New BindingRow(newRow)
    End Function

    Public ReadOnly Property AllowEdit() As Boolean Implements IBindingList.AllowEdit
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property AllowNew() As Boolean Implements IBindingList.AllowNew
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property AllowRemove() As Boolean Implements IBindingList.AllowRemove
        Get
            Return True
        End Get
    End Property

    Public Sub ApplySort(ByVal [property] As System.ComponentModel.PropertyDescriptor, ByVal direction As System.ComponentModel.ListSortDirection) Implements IBindingList.ApplySort
        Throw New NotSupportedException()
    End Sub

    Public Sub AddIndex(ByVal [property] As System.ComponentModel.PropertyDescriptor) Implements IBindingList.AddIndex
        Throw New NotSupportedException()
    End Sub

    Public Event ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Implements IBindingList.ListChanged

    Public ReadOnly Property SortDirection() As System.ComponentModel.ListSortDirection Implements IBindingList.SortDirection
        Get
            Throw New NotSupportedException
        End Get
    End Property

    Public ReadOnly Property SortProperty() As System.ComponentModel.PropertyDescriptor Implements IBindingList.SortProperty
        Get
            Throw New NotSupportedException
        End Get
    End Property

    ''' <summary>
    ''' Backed by the ListChanged events raised from SetData and AddNew.
    ''' </summary>
    Public ReadOnly Property SupportsChangeNotification() As Boolean Implements IBindingList.SupportsChangeNotification
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property SupportsSearching() As Boolean Implements IBindingList.SupportsSearching
        Get
            Return False
        End Get
    End Property

    Public ReadOnly Property SupportsSorting() As Boolean Implements IBindingList.SupportsSorting
        Get
            Return False
        End Get
    End Property

    Public Function Find(ByVal [property] As System.ComponentModel.PropertyDescriptor, ByVal key As Object) As Integer Implements IBindingList.Find
        Throw New NotSupportedException
    End Function

    Public ReadOnly Property IsSorted() As Boolean Implements System.ComponentModel.IBindingList.IsSorted
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Returns the containing form cast to IDataManager. Assigned values are discarded.
    ''' </summary>
    Public Property DataManager() As IDataManager Implements IProviderControl.DataManager
        Get
            Return DirectCast(Me.FindForm(), IDataManager)
        End Get
        Set(ByVal Value As IDataManager)

        End Set
    End Property
    ''' <summary>
    ''' Hidden from the property grid and from designer serialization, so the control's Name is not
    ''' serialized a second time.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Private ReadOnly Property Name_INeedData() As String Implements INeedData.Name
        Get
            Return Me.Name
        End Get
    End Property

#End Region

#Region "MUY IMPORTANTE!!!"
    ''' <summary>
    ''' The action argument is accepted here but not consulted by NeededData.
    ''' </summary>
    Private ReadOnly Property INeedData_NeededData(ByVal action As DataProviderActions) As RelatedData Implements INeedData.NeededData
        Get
            Return NeededData(action)
        End Get
    End Property

    Protected Friend ReadOnly Property NeededData(Optional ByVal action As DataProviderActions = DataProviderActions.AllActions) As RelatedData
        Get
            ' Returns m_NeededData only when its Validate passes. Otherwise it falls through to
            ' Nothing.
            If m_NeededData.Validate() Then
                Return Me.m_NeededData
            End If
        End Get
    End Property

    Public ReadOnly Property UpdatedData() As UpdatedData Implements INeedData.UpdatedData
        Get
            Dim res As UpdatedData
            ' Len is used as a condition, so a 7-character entity name gives 7, read as True. A
            ' name of Nothing gives 0, and the property returns Nothing.
            If Len(Me.m_NeededData.EntityName) Then
                res = New UpdatedData

                res.EntityName = Me.m_NeededData.EntityName

                res.ID = Me.ID
                ' GetChanges returns Nothing when no row is added, modified or deleted. In that
                ' case the whole property returns Nothing, because the result is returned only
                ' when Data is set.
                res.Data = m_Table.GetChanges
                ' With no parent, SecondaryDataFields become the link fields and PrimaryDataFields
                ' become the parent link fields.
                If Me.ParentData Is Nothing Then
                    res.LinkFields = Me.m_NeededData.SecondaryDataFields
                    res.ParentLinkFields = Me.m_NeededData.PrimaryDataFields
                Else
                    res.ParentDataID = Me.ParentData.ID
                    res.LinkFields = Me.LinkFields
                    res.ParentLinkFields = Me.ParentLinkFields
                End If
                If Not res.Data Is Nothing Then Return res
            End If
        End Get
    End Property

    Public Sub CancelData() Implements INeedData.CancelData

    End Sub

    ''' <summary>
    ''' The Action argument is not used. A Nothing table leaves the previous table in place but
    ''' still raises the Reset.
    ''' </summary>
    Public Sub SetData(ByVal Action As DataProviderActions, ByVal data As System.Data.DataTable) Implements INeedData.SetData
        If Not data Is Nothing Then

            Me.m_Table = data
            Me.m_DataView = m_Table.DefaultView
            If data.Rows.Count = 0 Then
                ' An empty table gets one blank row so the binding manager has a current item,
                ' which GetCurrentRow depends on.
                data.Rows.Add(data.NewRow())
            End If
            ' Marks the loaded rows, including the blank row, as Unchanged, so UpdatedData reports
            ' only edits made afterwards.
            data.AcceptChanges()
        End If

        Me.OnListChanged(New System.ComponentModel.ListChangedEventArgs(System.ComponentModel.ListChangedType.Reset, -1))
    End Sub

    Public Sub BusinessCalled() Implements INeedData.BusinessCalled
        ' Because this control is an IList, the form's BindingContext returns a CurrencyManager
        ' for it. Refreshing it makes bound controls redisplay values changed by business rules.
        CType(CType(Me.FindForm, System.Windows.Forms.ContainerControl).BindingContext(Me), CurrencyManager).Refresh()
    End Sub

    Public ReadOnly Property BusinessRulesByDataManager() As Boolean Implements INeedData.BusinessRulesByDataManager
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Returns a Guid only for a current row in Added state. It reads the hidden "__Exp_PF__"
    ''' column, and when generate is True it creates that column if missing and fills an empty cell
    ''' with a new Guid. For example, the first call on a freshly added row creates the Guid and a
    ''' second call returns the same one. Loaded rows, or generate False with no stored value, fall
    ''' through to Guid.Empty.
    ''' </summary>
    Private Function GetCurrentID(Optional ByVal generate As Boolean = True) As System.Guid Implements INeedData.GetCurrentID
        Dim col As DataColumn
        Dim Table As DataTable = Me.m_Table, r As DataRow
        If Not Table Is Nothing Then
            col = Nothing
            r = Me.GetCurrentRow
            If r.RowState = DataRowState.Added Then
                If Table.Columns.Contains("__Exp_PF__") Then
                    col = Table.Columns("__Exp_PF__")
                ElseIf generate Then
                    col = Table.Columns.Add("__Exp_PF__", GetType(System.Guid))
                End If
                If Not r Is Nothing AndAlso Not col Is Nothing Then
                    If r.IsNull(col) Then
                        If generate Then
                            r.Item(col) = Guid.NewGuid
                            Return CType(r.Item(col), System.Guid)
                        End If
                    Else
                        Return CType(r.Item(col), System.Guid)
                    End If
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Calling GetCurrentID with its default generate True assigns a Guid to a new parent row. For
    ''' a parent row that is not new, each child link field i gets the parent's field i, for example
    ''' child "IDCli" gets parent "IDCliente". For a new parent, the child's "__Exp_CF__" column
    ''' receives the parent's "__Exp_PF__" Guid.
    ''' </summary>
    Public Sub SetCurrentLink(ByVal parentLinkFields() As String, ByVal linkFields() As String, ByRef row As System.Data.DataRow) Implements INeedData.SetCurrentLink
        Dim ormRow As DataRow, parentID As Guid
        ormRow = Me.GetCurrentRow
        parentID = Me.GetCurrentID
        If parentID.Equals(Guid.Empty) Then
            ' The loop count comes from parentLinkFields, so linkFields must have at least as many
            ' entries.
            For i As Integer = 0 To parentLinkFields.GetLength(0) - 1
                row.Item(linkFields.GetValue(i)) = ormRow.Item(parentLinkFields(i))
            Next
        Else
            row.Item("__Exp_CF__") = ormRow.Item("__Exp_PF__")
        End If
    End Sub

    ''' <summary>
    ''' The object's hash code identifies this control in the UpdatedData it produces.
    ''' </summary>
    Private ReadOnly Property ID() As Integer Implements INeedData.ID
        Get
            Return GetHashCode()
        End Get
    End Property

    Protected Property ParentData() As INeedData Implements INeedData.ParentData
        Get

        End Get
        Set(ByVal Value As INeedData)

        End Set
    End Property

    Protected Property LinkFields() As String() Implements INeedData.LinkFields
        Get

        End Get
        Set(ByVal Value As String())

        End Set
    End Property

    Protected Property ParentLinkFields() As String() Implements INeedData.ParentLinkFields
        Get

        End Get
        Set(ByVal Value As String())

        End Set
    End Property
    ''' <summary>
    ''' Leaves _Restriction unchanged when there is no session or the session security has no entry
    ''' for EntityName.
    ''' </summary>
    Private Function GetSecurity() As Integer
        If Not ExpertisApp.SessionDescriptor Is Nothing _
        AndAlso ExpertisApp.SessionDescriptor.Security.ContainsKey(EntityName) Then
            Me._Restriction = CType(ExpertisApp.SessionDescriptor.Security.Item(EntityName), EntitySecurity).Restriction
        End If
    End Function

    Public ReadOnly Property Restriction() As Cyrinex.Expertis.Engine.EntityRestriction Implements ISecurity.Restriction
        Get
            Return Me._Restriction
        End Get
    End Property

    Public Property ViewName() As String Implements IProviderControl.ViewName
        Get
            ' Any exception while reading m_NeededData is swallowed, and the getter then returns
            ' Nothing.
            Try
                Return Me.m_NeededData.ViewName
            Catch
            End Try
        End Get
        Set(ByVal Value As String)
            Me.m_NeededData.ViewName = Value
        End Set
    End Property

    Public Property EntityName() As String Implements IProviderControl.EntityName
        Get
            Try
                Return Me.m_NeededData.EntityName
            Catch
            End Try
        End Get
        Set(ByVal Value As String)
            Me.m_NeededData.EntityName = Value
        End Set
    End Property

    Public Property PrimaryDataFields() As String Implements IProviderControl.PrimaryDataFields
        Get
            Return Me.m_PrimaryDataFields
        End Get
        Set(ByVal Value As String)
            ' The raw text is split on ';' into the array kept by m_NeededData, so
            ' "IDCliente;IDObra" becomes two fields. Setting Nothing clears the text but keeps the
            ' previously split array.
            Me.m_PrimaryDataFields = Value
            If Not Me.m_PrimaryDataFields Is Nothing Then
                Me.m_NeededData.PrimaryDataFields = Me.m_PrimaryDataFields.Split(";"c)
            End If
        End Set
    End Property

    Public Property SecondaryDataFields() As String Implements IProviderControl.SecondaryDataFields
        Get
            Return m_SecondaryDataFields
        End Get
        Set(ByVal Value As String)
            ' Split on ';' the same way as PrimaryDataFields. Nothing keeps the earlier array in
            ' m_NeededData.
            Me.m_SecondaryDataFields = Value
            If Not Me.m_SecondaryDataFields Is Nothing Then
                Me.m_NeededData.SecondaryDataFields = Me.m_SecondaryDataFields.Split(";"c)
            End If


        End Set
    End Property

#End Region
    ''' <summary>
    ''' The single point that raises ListChanged, used by SetData and AddNew. Subclasses may
    ''' override it.
    ''' </summary>
    Public Overridable Sub OnListChanged(ByVal e As System.ComponentModel.ListChangedEventArgs)
        RaiseEvent ListChanged(Me, e)
    End Sub

    Public Property UpdateOrder() As Integer Implements INeedData.UpdateOrder
        Get

        End Get
        Set(ByVal Value As Integer)

        End Set
    End Property

    Public ReadOnly Property DataSource() As DataTable
        Get
            Return Me.m_Table
        End Get
    End Property

    ''' <summary>
    ''' The binding manager's current item is the BindingRow built by Item, and its mDRV is the
    ''' underlying DataRow. The blank row added by SetData keeps Current from failing on an empty
    ''' table.
    ''' </summary>
    Public Function GetCurrentRow() As DataRow
        Return CType(Me.BindingContext(Me).Current, Expertis.Engine.UI.BindingRow).mDRV
    End Function

    Public Property FieldRestriction() As Cyrinex.Expertis.Engine.FieldRestriction Implements IFieldSecurity.FieldRestriction
        Get
            Return Me._FieldRestriction
        End Get
        Set(ByVal Value As Cyrinex.Expertis.Engine.FieldRestriction)
            Me._FieldRestriction = Value
            ' The value is read as flags, and Hidden wins over BlockEdit. Hidden Or BlockEdit
            ' hides the control but leaves Enabled untouched. A value without either flag does not
            ' restore Visible or Enabled.
            If (Value And FieldRestriction.Hidden) = FieldRestriction.Hidden Then
                Me.Visible = False
            ElseIf (Value And FieldRestriction.BlockEdit) = FieldRestriction.BlockEdit Then
                Me.Enabled = False
            End If
        End Set
    End Property
End Class
