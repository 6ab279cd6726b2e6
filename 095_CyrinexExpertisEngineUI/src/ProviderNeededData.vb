' Presents the table held by NeededData to Windows Forms data binding as a one-item list whose
' item is the current row, and applies entity and field security to the controls bound to it.
' SetData and the Row setter change the current row and raise a Reset ListChanged, so every
' binding re-reads its value. The indexer wraps the current row, or the whole table when no row is
' current, in a BindingRow. Setting DataManager recomputes the entity restriction from the session
' security. BindControl reads that restriction when it is called, so DataManager must be assigned
' before controls are bound for the restriction to reach them.
Imports System.ComponentModel

Public Class ProviderNeededData
    Inherits NeededData
    Implements IBindingList
    Implements ISecurity

#Region "Implementacion de IBindingList"

    ''' <summary>
    ''' All change notifications go through this method, so a subclass can override it to observe or
    ''' filter them.
    ''' </summary>
    Protected Overridable Sub OnListChanged(ByVal e As ListChangedEventArgs)
        RaiseEvent ListChanged(Me, e)
    End Sub

    ''' <summary>
    ''' Shadows the base Row so that moving to another row also tells bound controls; a Reset with
    ''' index -1 makes each binding refresh all its values.
    ''' </summary>
    Public Shadows Property Row() As DataRow
        Get
            Return CurrentRow
        End Get
        Set(ByVal Value As DataRow)
            CurrentRow = Value
            OnListChanged(New ListChangedEventArgs(ListChangedType.Reset, -1))
        End Set
    End Property

    ''' <summary>
    ''' After the base stores the table, the first row becomes current through Row, which raises its
    ''' own Reset. An empty table leaves CurrentRow as it was. The final Reset still fires, so a
    ''' table with 3 rows makes rows(0) current and raises two Reset events.
    ''' </summary>
    Public Overrides Sub SetData(ByVal action As DataProviderActions, ByVal data As DataTable)
        MyBase.SetData(action, data)
        If data.Rows.Count > 0 Then
            Me.Row = data.Rows(0)
        End If
        OnListChanged(New ListChangedEventArgs(ListChangedType.Reset, -1))
    End Sub

    ''' <summary>
    ''' Stores value as the only element of a new row's item array and returns that row's position,
    ''' e.g. 3 when the table already held 3 rows; no ListChanged is raised here.
    ''' </summary>
    Private Function Add(ByVal value As Object) As Integer Implements System.Collections.IList.Add
        If Not mData Is Nothing Then
            mData.Rows.Add(New Object() {value})
            Return mData.Rows.Count - 1
        End If
    End Function
    ''' <summary>
    ''' Raises a Reset because the bound item may no longer exist after the rows are cleared.
    ''' </summary>
    Public Sub Clear() Implements System.Collections.IList.Clear
        If Not mData Is Nothing Then
            mData.Rows.Clear()
            OnListChanged(New ListChangedEventArgs(ListChangedType.Reset, -1))
        End If
    End Sub
    Public Function Contains(ByVal value As Object) As Boolean Implements System.Collections.IList.Contains
        If Not mData Is Nothing Then
            Return mData.Rows.Contains(value)
        End If
    End Function
    Public Sub CopyTo(ByVal array As System.Array, ByVal index As Integer) Implements System.Collections.ICollection.CopyTo
        If Not mData Is Nothing Then
            mData.Rows.CopyTo(array, index)
        End If
    End Sub

    ''' <summary>
    ''' Reports one item whenever a table is loaded, whatever its row count, matching Item, which
    ''' returns the current row for any index; with no table the Integer default 0 is returned.
    ''' </summary>
    Public ReadOnly Property Count() As Integer Implements System.Collections.ICollection.Count
        Get
            If Not mData Is Nothing Then
                Return 1
            End If
        End Get
    End Property
    Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        If Not mData Is Nothing Then
            Return mData.Rows.GetEnumerator
        End If
    End Function
    Public Sub Insert(ByVal index As Integer, ByVal value As Object) Implements System.Collections.IList.Insert
        If Not mData Is Nothing Then
            mData.Rows.InsertAt(value, index)
        End If
    End Sub
    Public Function IndexOf(ByVal value As Object) As Integer Implements System.Collections.IList.IndexOf
        Throw New NotSupportedException
    End Function
    Public Sub Remove(ByVal value As Object) Implements System.Collections.IList.Remove
        If Not mData Is Nothing Then
            mData.Rows.Remove(value)
        End If
    End Sub

    ''' <summary>
    ''' Unlike Add and Remove, this raises ItemDeleted carrying the removed index.
    ''' </summary>
    Public Sub RemoveAt(ByVal index As Integer) Implements System.Collections.IList.RemoveAt
        If Not mData Is Nothing Then
            mData.Rows.RemoveAt(index)
            OnListChanged(New ListChangedEventArgs(ListChangedType.ItemDeleted, index))
        End If
    End Sub
    Public Sub RemoveSort() Implements System.ComponentModel.IBindingList.RemoveSort
        Throw New NotSupportedException
    End Sub
    Public Sub RemoveIndex(ByVal [property] As System.ComponentModel.PropertyDescriptor) Implements System.ComponentModel.IBindingList.RemoveIndex
        Throw New NotSupportedException
    End Sub
    ''' <summary>
    ''' The index is ignored: the getter wraps CurrentRow, or mData when no row is current, in a new
    ''' BindingRow, and returns Nothing when no table is loaded. Assignments through the setter are
    ''' discarded.
    ''' </summary>
    Public Overloads Property Item(ByVal index As Integer) As Object Implements System.Collections.IList.Item
        Get
            If mData Is Nothing Then
            Else
                If Me.CurrentRow Is Nothing Then
                    Return New BindingRow(mData)
                Else
                    Return New BindingRow(Me.CurrentRow)
                End If
            End If
        End Get
        Set(ByVal Value As Object)
        End Set
    End Property


    Public ReadOnly Property IsFixedSize() As Boolean Implements System.Collections.IList.IsFixedSize
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property IsReadOnly() As Boolean Implements System.Collections.IList.IsReadOnly
        Get
            If Not mData Is Nothing Then
                Return mData.Rows.IsReadOnly
            End If
        End Get
    End Property
    Public ReadOnly Property IsSynchronized() As Boolean Implements System.Collections.ICollection.IsSynchronized
        Get
            If Not mData Is Nothing Then
                Return mData.Rows.IsSynchronized
            End If
        End Get
    End Property
    Public ReadOnly Property SyncRoot() As Object Implements System.Collections.ICollection.SyncRoot
        Get
            If Not mData Is Nothing Then
                Return mData.Rows.SyncRoot
            End If
        End Get
    End Property

    ''' <summary>
    ''' Creates a row with the table's schema, appends it and makes it current through Row, which
    ''' raises a Reset, then returns it wrapped. mData must already be set.
    ''' </summary>
    Public Function AddNew() As Object Implements System.ComponentModel.IBindingList.AddNew
        Dim newRow As DataRow = mData.NewRow
        mData.Rows.Add(newRow)
        Me.Row = newRow
        Return New BindingRow(newRow)
    End Function
    ''' <summary>
    ''' AllowEdit, AllowNew and AllowRemove mirror the table's DefaultView settings.
    ''' </summary>
    Public ReadOnly Property AllowEdit() As Boolean Implements System.ComponentModel.IBindingList.AllowEdit
        Get
            If Not mData Is Nothing Then
                Return mData.DefaultView.AllowEdit
            End If
        End Get
    End Property
    Public ReadOnly Property AllowNew() As Boolean Implements System.ComponentModel.IBindingList.AllowNew
        Get
            If Not mData Is Nothing Then
                Return mData.DefaultView.AllowNew
            End If
        End Get
    End Property
    Public ReadOnly Property AllowRemove() As Boolean Implements System.ComponentModel.IBindingList.AllowRemove
        Get
            If Not mData Is Nothing Then
                Return mData.DefaultView.AllowDelete
            End If
        End Get
    End Property
    Public Sub ApplySort(ByVal [property] As System.ComponentModel.PropertyDescriptor, ByVal direction As System.ComponentModel.ListSortDirection) Implements System.ComponentModel.IBindingList.ApplySort
        Throw New NotSupportedException
    End Sub
    Public Sub AddIndex(ByVal [property] As System.ComponentModel.PropertyDescriptor) Implements System.ComponentModel.IBindingList.AddIndex
        Throw New NotSupportedException
    End Sub
    Public Event ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Implements System.ComponentModel.IBindingList.ListChanged

    ''' <summary>
    ''' Sorting, searching and indexing are not supported: the flags report False, the direction is
    ''' fixed, and the related methods throw NotSupportedException.
    ''' </summary>
    Public ReadOnly Property SortDirection() As System.ComponentModel.ListSortDirection Implements System.ComponentModel.IBindingList.SortDirection
        Get
            Return ListSortDirection.Ascending
        End Get
    End Property
    Public ReadOnly Property SortProperty() As System.ComponentModel.PropertyDescriptor Implements System.ComponentModel.IBindingList.SortProperty
        Get
        End Get
    End Property
    Public ReadOnly Property SupportsChangeNotification() As Boolean Implements System.ComponentModel.IBindingList.SupportsChangeNotification
        Get
            Return True
        End Get
    End Property
    Public ReadOnly Property SupportsSearching() As Boolean Implements System.ComponentModel.IBindingList.SupportsSearching
        Get
            Return False
        End Get
    End Property
    Public ReadOnly Property SupportsSorting() As Boolean Implements System.ComponentModel.IBindingList.SupportsSorting
        Get
            Return False
        End Get
    End Property
    Private Function Find(ByVal [property] As System.ComponentModel.PropertyDescriptor, ByVal key As Object) As Integer Implements System.ComponentModel.IBindingList.Find
        Throw New NotSupportedException
    End Function
    Public ReadOnly Property IsSorted() As Boolean Implements System.ComponentModel.IBindingList.IsSorted
        Get
            Return False
        End Get
    End Property
#End Region


    ''' <summary>
    ''' Enables the control and binds propertyName to dataMember on this list, then picks the
    ''' control's restriction. An entity limited to NewOnly disables fields that have no restriction
    ''' of their own, a ReadOnly entity makes every field ReadOnly, and otherwise the field's own
    ''' restriction applies; e.g. NewOnly entity plus a field restricted to ReadOnly gives ReadOnly.
    ''' The control must implement IFieldSecurity, or the cast throws InvalidCastException.
    ''' </summary>
    Public Sub BindControl(ByVal control As System.Windows.Forms.Control, ByVal propertyName As String, ByVal dataMember As String)
        control.Enabled = True
        Dim bnd As Binding = control.DataBindings.Add(propertyName, Me, dataMember)
        Dim restriction = ExpertisApp.GetFieldRestriction(Me.EntityName, dataMember)
        If _EntityRestriction = EntityRestriction.NewOnly And restriction = FieldRestriction.None Then
            CType(control, IFieldSecurity).FieldRestriction = FieldRestriction.Disabled
        ElseIf _EntityRestriction = EntityRestriction.ReadOnly Then
            CType(control, IFieldSecurity).FieldRestriction = FieldRestriction.ReadOnly
        Else
            CType(control, IFieldSecurity).FieldRestriction = restriction
        End If
    End Sub

    ''' <summary>
    ''' Holds the entity restriction read by BindControl and Restriction; it keeps its default until
    ''' SetEntityRestriction assigns it.
    ''' </summary>
    Private _EntityRestriction As EntityRestriction
    ''' <summary>
    ''' In Standard security mode with a data manager whose Restriction is NewOnly, the entity is
    ''' forced to NewOnly. Otherwise the value comes from the session's Security entry for
    ''' EntityName; with no name or no entry, the previous value is kept.
    ''' </summary>
    Private Sub SetEntityRestriction()
        If Not ExpertisApp.SessionDescriptor.SecurityMode = SecurityMode.Standard OrElse DataManager Is Nothing OrElse Not DataManager.Restriction = EntityRestriction.NewOnly Then
            If EntityName Is Nothing Then
            Else
                If ExpertisApp.SessionDescriptor.Security.ContainsKey(EntityName) Then
                    _EntityRestriction = CType(ExpertisApp.SessionDescriptor.Security(EntityName), Cyrinex.Expertis.Engine.EntitySecurity).Restriction
                End If
            End If
        Else
            _EntityRestriction = EntityRestriction.NewOnly
        End If
    End Sub

    ''' <summary>
    ''' Every assignment recomputes the entity restriction, because it depends on the data manager's
    ''' own Restriction.
    ''' </summary>
    Public Overrides Property DataManager() As IDataManager
        Get
            Return MyBase.DataManager
        End Get
        Set(ByVal Value As IDataManager)
            MyBase.DataManager = Value
            SetEntityRestriction()
        End Set
    End Property

    Public ReadOnly Property Restriction() As EntityRestriction Implements ISecurity.Restriction
        Get
            Return _EntityRestriction
        End Get
    End Property

End Class
