Imports System.ComponentModel
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI.Translation

''' <summary>
''' Base form for Expertis forms with data
''' </summary>
Public Class FormBase
    Implements IBindingList, IDataManager

#Region " Variables "
    ''' <summary>Recupera los datos</summary>
    Private mdtsDataSet As DataSet

    ''' <summary>The table</summary>
    Private mtblTable As DataTable

    ''' <summary>Variable que almacena el estado de los registros</summary>
    Private mlngRecordsState As RecordsState

    ''' <summary>The last UpdateChanges saved nothing: validation failed or RecordUpdating was cancelled</summary>
    Private mblnUpdateCancelled As Boolean

    ''' <summary>Tiene la vista de datos</summary>
    Private mstrViewName As String

    ''' <summary>Tiene la entidad de notegocio del formulario</summary>
    Private mstrEntityName As String

    ''' <summary>Tiene los campos para la navegación</summary>
    Private mstrNavigationFields As String

    ''' <summary>Variabla para almacena los filtros</summary>
    Private mobjFilterCriteria As IFilter

    ''' <summary>Almacena la última accion ejecutada</summary>
    Private mlngLastRetriveDataAction As DataProviderActions = DataProviderActions.Initialize

    ''' <summary>Si es necesario crear, o no, una transaccion</summary>
    Private mblnCreateTransaction As Boolean = False

    ''' <summary>RetrieveData</summary>
    Private mobjRetrieveData As RetrieveData

    ''' <summary>UpdateData</summary>
    Private mobjUpdateData As UpdateData

    Private DataItems As Hashtable = New Hashtable

    Private oRsz As ResizeHelper

    ' Parameters from a calling action
    Private mParams As Object

    ' Program info
    Private mProgramInfo As Program

    ' Enlaces de datos pendientes
    Private arrDataBindings As ArrayList

    ' Controles pendientes de aplicar la seguridad
    Private arrSecurityPendingControls As ArrayList

#End Region

#Region " Eventos "

    ''' <summary>Represents the method that will handle the Navigating event</summary>
    Public Event Navigating(ByVal sender As Object, ByVal e As NavigatingEventArgs)

    ''' <summary>Represents the method that will handle the Navigated event</summary>
    Public Event Navigated(ByVal sender As Object, ByVal e As NavigatedEventArgs)

    ''' <summary>Represents the method that will handle the RecordStateChanged event</summary>
    Public Event RecordStateChanged(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>Represents the method that will handle the RecordUpdating event</summary>
    Public Event RecordUpdating(ByVal sender As Object, ByVal e As CancelEventArgs)

    ''' <summary>Represents the method that will handle the RecordUpdated event</summary>
    Public Event RecordUpdated(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>Represents the method that will handle the RecordDeleting event</summary>
    Public Event RecordDeleting(ByVal sender As Object, ByVal e As CancelEventArgs)

    ''' <summary>Represents the method that will handle the RecordDeleted event</summary>
    Public Event RecordDeleted(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>Represents the method that will handle the RecordAdding event</summary>
    Public Event RecordAdding(ByVal sender As Object, ByVal e As CancelEventArgs)

    ''' <summary>Represents the method that will handle the RecordAdded event</summary>
    Public Event RecordAdded(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>Represents the method that will handle the BusinessCalling event</summary>
    Public Event BusinessCalling(ByVal sender As Object, ByVal e As BusinessCallingEventArgs)

    ''' <summary>Represents the method that will handle the BusinessCalled event</summary>
    Public Event BusinessCalled(ByVal sender As Object, ByVal e As BusinessCalledEventArgs)

    ''' <summary>Represents the method that will handle the RecordCanceling event</summary>
    Public Event RecordCanceling(ByVal sender As Object, ByVal e As CancelEventArgs)

    ''' <summary>Represents the method that will handle the RecordCanceled event</summary>
    Public Event RecordCanceled(ByVal sender As Object, ByVal e As EventArgs)

#End Region

#Region " Constructor "
    ''' <summary>
    ''' Constructor predeterminado
    ''' </summary>
    Public Sub New()
        MyBase.New()

        Me.InitializeComponent()

        Me.Text = Resources.ProductName + " - ..."
        Me.BackColor = Settings.FormBackColor
        Me.Icon = Resources.ExpertisRelieveIcon

        Me.KeyPreview = True

    End Sub

#End Region

#Region " Properties and IList implementation "

#Region " Properties "

    ''' <summary>
    ''' Requery Records action to execute
    ''' </summary>
    <Browsable(False), Category("Expertis")> _
    Public Overridable ReadOnly Property RequeryRecords() As RequeryMode
        Get
            Return RequeryMode.None
        End Get
    End Property

    ''' <summary>
    ''' Flag that indicates if an update will
    ''' be processed as a transaction or not
    ''' </summary>
    <DefaultValue(False), Category("Expertis")> _
    Public Property CreateTransaction() As Boolean
        Get
            Return mblnCreateTransaction
        End Get
        Set(ByVal Value As Boolean)
            mblnCreateTransaction = Value
        End Set
    End Property

#End Region

#Region " IList Implementation "

    ''' <summary>
    ''' Adds value to the list
    ''' </summary>
    ''' <param name="value">The Object to be added to the list</param>
    ''' <returns>The index of the value in the list</returns>
    Private Function System_Collections_IList_Add(ByVal value As Object) As Integer Implements System.Collections.IList.Add

        If Not mtblTable Is Nothing Then
            mtblTable.Rows.Add(New Object() {value})
            Return mtblTable.Rows.Count - 1
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Removes all elements from the list
    ''' </summary>
    Public Sub Clear() Implements System.Collections.IList.Clear

        If Not mtblTable Is Nothing Then
            mtblTable.Rows.Clear()
            OnListChanged(New ListChangedEventArgs(ListChangedType.Reset, -1))
        End If

    End Sub

    ''' <summary>
    ''' Determines whether the list contains a specific value
    ''' </summary>
    ''' <param name="value">The object to locate in the list</param>
    ''' <returns>True if the Object is found in the list</returns>
    Private Function System_Collections_IList_Contains(ByVal value As Object) As Boolean Implements System.Collections.IList.Contains

        ' DataRowCollection.Contains searches by primary key and throws when the table has
        ' none.
        Return Not mtblTable Is Nothing AndAlso mtblTable.Rows.Contains(value)

    End Function

    ''' <summary>
    ''' Copies the list to a compatible one-dimensional Array, starting at a particular index
    ''' </summary>
    ''' <param name="array">The one-dimensional Array that is the destination of the elements copied</param>
    ''' <param name="index">The zero-based index in array at which copying begins</param>
    Public Sub CopyTo(ByVal array As System.Array, ByVal index As Integer) Implements System.Collections.ICollection.CopyTo

        If Not mtblTable Is Nothing Then mtblTable.Rows.CopyTo(array, index)

    End Sub

    ''' <summary>
    ''' Gets the number of elements contained in the list
    ''' </summary>
    Public ReadOnly Property Count() As Integer Implements System.Collections.ICollection.Count

        Get
            If Not mtblTable Is Nothing Then
                Return mtblTable.Rows.Count
            Else
                Return 0
            End If
        End Get

    End Property

    ''' <summary>
    ''' Returns an enumerator that can iterate through the list
    ''' </summary>
    ''' <returns>An IEnumerator interface that can be used to iterate through the list</returns>
    Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        If Not mtblTable Is Nothing Then
            Return mtblTable.Rows.GetEnumerator()
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Inserts a value to the list at the specified index
    ''' </summary>
    ''' <param name="index">The index where the value will be inserted</param>
    ''' <param name="value">The value to be inserted in the list</param>
    Public Sub Insert(ByVal index As Integer, ByVal value As Object) Implements System.Collections.IList.Insert
        If Not mtblTable Is Nothing Then
            mtblTable.Rows.InsertAt(CType(value, DataRow), index)
        End If
    End Sub

    ''' <summary>
    ''' Searches for the specified value and returns the zero-based index 
    ''' of the first occurrence within the whole list
    ''' </summary>
    ''' <param name="value">The object to locate in the list</param>
    ''' <returns>The zero-based index of the first occurrence of value within the list</returns>
    Public Function IndexOf(ByVal value As Object) As Integer Implements System.Collections.IList.IndexOf

        Throw New NotSupportedException()

    End Function

    ''' <summary>
    ''' Removes the first occurrence of a specific object from the list
    ''' </summary>
    ''' <param name="value">The object to remove from the list</param>
    Public Sub Remove(ByVal value As Object) Implements System.Collections.IList.Remove

        If Not mtblTable Is Nothing Then mtblTable.Rows.Remove(CType(value, DataRow))

    End Sub

    ''' <summary>
    ''' Removes the element at the specified index
    ''' </summary>
    ''' <param name="index">The zero-based index of the item to remove</param>
    Public Sub RemoveAt(ByVal index As Integer) Implements System.Collections.IList.RemoveAt

        If Not mtblTable Is Nothing Then
            mtblTable.Rows.RemoveAt(index)
            OnListChanged(New ListChangedEventArgs(ListChangedType.ItemDeleted, index))
        End If

    End Sub

    ''' <summary>
    ''' Removes any sort applied with ApplySort on the list
    ''' </summary>
    Public Sub RemoveSort() Implements System.ComponentModel.IBindingList.RemoveSort

        Throw New NotSupportedException()

    End Sub

    ''' <summary>
    ''' Removes the index previously added with AddIndex(PropertyDescriptor)
    ''' </summary>
    ''' <param name="property">The PropertyDescriptor to remove from the indexes used for searching</param>
    Public Sub RemoveIndex(ByVal [property] As System.ComponentModel.PropertyDescriptor) Implements System.ComponentModel.IBindingList.RemoveIndex

        Throw New NotSupportedException()

    End Sub

    ''' <summary>
    ''' Gets or sets the element at the specified index
    ''' </summary>
    Public Property Item(ByVal index As Integer) As Object Implements System.Collections.IList.Item

        Get
            ' A CurrencyManager asks for index -1 when there is no current position. That
            ' returns Nothing instead of throwing.
            If mtblTable Is Nothing OrElse index < 0 Then
                Return Nothing
            Else
                Return New BindingRow(mtblTable.Rows(index))
            End If
        End Get
        Set(ByVal Value As Object)
        End Set

    End Property

    ''' <summary>
    ''' Gets a value indicating whether the list has a fixed size
    ''' </summary>
    ''' <returns>Returns TRUE if list has a fixed size; otherwise, false</returns>
    Public ReadOnly Property IsFixedSize() As Boolean Implements System.Collections.IList.IsFixedSize

        Get
            Return True
        End Get

    End Property

    ''' <summary>
    ''' Gets a value indicating whether the list is read-only
    ''' </summary>
    ''' <returns>Returns TRUE if the list is read-only; otherwise, false</returns>
    Public ReadOnly Property IsReadOnly() As Boolean Implements System.Collections.IList.IsReadOnly

        Get
            If Not mtblTable Is Nothing Then
                Return mtblTable.Rows.IsReadOnly
            Else
                Return False
            End If
        End Get

    End Property

    ''' <summary>
    ''' Gets a value indicating whether access to the list is synchronized (thread safe)
    ''' </summary>
    ''' <returns>Returns TRUE if access to the list is synchronized; othrewise, false</returns>
    Public ReadOnly Property IsSynchronized() As Boolean Implements System.Collections.ICollection.IsSynchronized

        Get
            Return Not mtblTable Is Nothing AndAlso mtblTable.Rows.IsSynchronized
        End Get

    End Property

    ''' <summary>
    ''' Gets an object that can be used to synchoronize the access to the list
    ''' </summary>
    ''' <returns>An objeto that can be used to synchonize the access to the list</returns>
    Public ReadOnly Property SyncRoot() As Object Implements System.Collections.ICollection.SyncRoot

        Get
            If Not mtblTable Is Nothing Then
                Return mtblTable.Rows.SyncRoot
            Else
                Return Nothing
            End If
        End Get
    End Property

    ''' <summary>
    ''' Adds a new item to the list
    ''' </summary>
    Public Function AddNew() As Object Implements System.ComponentModel.IBindingList.AddNew
        Dim args As New NavigatingEventArgs(DataProviderActions.AddNew)

        OnNavigating(args)

        If Not args.Cancel Then
            ' The state becomes New only after the retrieve, so RecordStateChanged handlers
            ' see the new record's data.
            Me.RetrieveData(DataProviderActions.AddNew)
            Me.RecordsState = RecordsState.[New]
            OnNavigated(New NavigatedEventArgs(DataProviderActions.AddNew))
        End If
    End Function

    ''' <summary>
    ''' Gets whether the list allows edit
    ''' </summary>
    ''' <returns>True if the list allows edit</returns>
    Public ReadOnly Property AllowEdit() As Boolean Implements System.ComponentModel.IBindingList.AllowEdit

        Get
            Return Not mtblTable Is Nothing AndAlso mtblTable.DefaultView.AllowEdit
        End Get

    End Property

    ''' <summary>
    ''' Gets whether the list allows new items to be added
    ''' </summary>
    ''' <returns>True if the lits allows new items to be added</returns>
    Public ReadOnly Property AllowNew() As Boolean Implements System.ComponentModel.IBindingList.AllowNew

        Get
            Return Not mtblTable Is Nothing AndAlso mtblTable.DefaultView.AllowNew
        End Get

    End Property

    ''' <summary>
    ''' Gets whether the list allows removal
    ''' </summary>
    ''' <returns>True if the list allows removal</returns>
    Public ReadOnly Property AllowRemove() As Boolean Implements System.ComponentModel.IBindingList.AllowRemove

        Get
            Return Not mtblTable Is Nothing AndAlso mtblTable.DefaultView.AllowDelete
        End Get

    End Property

    ''' <summary>
    ''' Sorts that list based on the given PropertyDescriptor and ListSortDirection
    ''' </summary>
    ''' <param name="property">The PropertyDescriptor to sort by</param>
    ''' <param name="direction">One of the ListSortDirection values</param>
    Public Sub ApplySort(ByVal [property] As System.ComponentModel.PropertyDescriptor, ByVal direction As System.ComponentModel.ListSortDirection) Implements System.ComponentModel.IBindingList.ApplySort

        Throw New NotSupportedException()

    End Sub

    ''' <summary>
    ''' Adds the PropertyDescriptor to the indexes used for searching
    ''' </summary>
    ''' <param name="property">The PropertyDescriptor to add to the indexes used for searching</param>
    Public Sub AddIndex(ByVal [property] As System.ComponentModel.PropertyDescriptor) Implements System.ComponentModel.IBindingList.AddIndex

        Throw New NotSupportedException()

    End Sub

    ''' <summary>
    ''' Occurs when the list changes
    ''' </summary>
    Public Event ListChanged As System.ComponentModel.ListChangedEventHandler Implements System.ComponentModel.IBindingList.ListChanged

    ''' <summary>
    ''' Gets the direction of the sorting
    ''' </summary>
    ''' <returns>One of the ListSortDirection values indicating the sort direction</returns>
    Public ReadOnly Property SortDirection() As System.ComponentModel.ListSortDirection Implements System.ComponentModel.IBindingList.SortDirection

        Get
            Return ComponentModel.ListSortDirection.Ascending
        End Get

    End Property

    ''' <summary>
    ''' Gets the PropertyDescriptor that is being used for sorting
    ''' </summary>
    Public ReadOnly Property SortProperty() As System.ComponentModel.PropertyDescriptor Implements System.ComponentModel.IBindingList.SortProperty

        Get
            Return Nothing
        End Get

    End Property

    ''' <summary>
    ''' Gets whether ListChanged event should be supported
    ''' </summary>
    ''' <returns>True if ListChanged event is supported; otherwise, false</returns>
    Public ReadOnly Property SupportsChangeNotification() As Boolean Implements System.ComponentModel.IBindingList.SupportsChangeNotification

        Get
            Return True
        End Get

    End Property

    ''' <summary>
    ''' Gets whether the Find(PropertyDescriptor, object) function is supported
    ''' </summary>
    ''' <returns>True if the Find(PropertyDescriptor, object) function is supported</returns>
    Public ReadOnly Property SupportsSearching() As Boolean Implements System.ComponentModel.IBindingList.SupportsSearching

        Get
            Return False
        End Get

    End Property

    ''' <summary>
    ''' Gets whether the list supports sorting
    ''' </summary>
    ''' <returns>True if the list supports sorting</returns>
    Public ReadOnly Property SupportsSorting() As Boolean Implements System.ComponentModel.IBindingList.SupportsSorting

        Get
            Return False
        End Get

    End Property

    ''' <summary>
    ''' Searches for the index of the row that has the given PropertyDescriptor
    ''' </summary>
    ''' <param name="property">The PropertyDescriptor to search on</param>
    ''' <param name="key">The value of the property parameter to search for</param>
    ''' <returns>The index of the row that has the given PropertyDescriptor</returns>
    Private Function System_ComponentModel_IBindingList_Find(ByVal [property] As System.ComponentModel.PropertyDescriptor, ByVal key As Object) As Integer Implements System.ComponentModel.IBindingList.Find

        Throw New NotSupportedException()

    End Function

    ''' <summary>
    ''' Gets whether the items in the list are sorted
    ''' </summary>
    ''' <returns>True if the items in the list are sorted; otherwise, false</returns>
    Public ReadOnly Property IsSorted() As Boolean Implements System.ComponentModel.IBindingList.IsSorted

        Get
            Return False
        End Get

    End Property

#End Region

#End Region

#Region " Expertis interface and functions "

    ''' <summary>
    ''' Adds a data consumer to the data manager's 
    ''' internal list of consumers
    ''' </summary>
    ''' <param name="dataItem">Data consumer to add</param>
    Public Sub AddDataItem(ByVal dataItem As INeedData) Implements IDataManager.AddDataItem

        ' Hashtable.Add throws on a duplicate key, so data item names must be unique on the
        ' form.
        DataItems.Add(dataItem.Name, dataItem)
        dataItem.DataManager = Me
    End Sub

    ''' <summary>
    ''' Indicates if a data consumer needs a binding 
    ''' manager
    ''' </summary>
    ''' <param name="dataItem">Data consumer to check</param>
    ''' <returns>True if item has child bindings</returns>
    Public Function HasBindings(ByVal dataItem As INeedData) As Boolean Implements IDataManager.HasBindings

        Return True
    End Function

    ''' <summary>
    ''' Removes a data consumer from the data manager's 
    ''' internal list
    ''' </summary>
    ''' <param name="dataItem">Data consumer to remove</param>
    Public Sub RemoveDataItem(ByVal dataItem As INeedData) Implements IDataManager.RemoveDataItem

        DataItems.Remove(dataItem.Name)
        dataItem.DataManager = Nothing
    End Sub

    ''' <summary>
    ''' Stores the control's data bindings? 
    ''' </summary>
    ''' <param name="control">Control to be bound</param>
    ''' <param name="binding">The data binding object</param>
    Public Sub TryDataBinding(ByVal control As Control, ByVal binding As Binding) Implements IDataManager.TryDataBinding

        If Me.DesignMode Then

            Try
                ' At design time the binding is attached right away as a copy of the original.
                ' At run time it waits in arrDataBindings until data has been retrieved.
                control.DataBindings.Add(New Binding(binding.PropertyName, binding.DataSource, binding.BindingMemberInfo.BindingMember))
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else

            If arrDataBindings Is Nothing Then arrDataBindings = New ArrayList
            arrDataBindings.Add(New DataBinding(control, binding))
        End If
    End Sub

#Region " Archivo "
    ''' <summary>Obtiene la restricción de seguridad de la entidad</summary>
    Private Function GetSecurity() As Integer
        ' With no session, or no security entry for the entity, _Restriction keeps whatever
        ' value it already had. Clearing EntityName therefore does not reset it.
        If Not ExpertisApp.SessionDescriptor Is Nothing AndAlso ExpertisApp.SessionDescriptor.Security.ContainsKey(mstrEntityName) Then
            _Restriction = CType(ExpertisApp.SessionDescriptor.Security(mstrEntityName), EntitySecurity).Restriction
        End If
    End Function

    ' Restrciction

    Private _Restriction As EntityRestriction

    Public Overridable ReadOnly Property Restriction() As EntityRestriction Implements IDataManager.Restriction
        Get
            Return _Restriction
        End Get
    End Property

#End Region

    Private Sub ApplyFieldSecurity(ByVal db As DataBinding)
        If Not ExpertisApp.SessionDescriptor Is Nothing AndAlso Not db.binding.DataSource Is Nothing AndAlso TypeOf db.control Is IFieldSecurity Then
            ' Check restriction to field
            Dim strEntityName As String
            Dim strFieldName As String
            Dim restriction As FieldRestriction
            If TypeOf db.binding.DataSource Is IProviderControl Then
                ' A provider control that has no bindings of its own has no restriction to
                ' read yet. The control is queued and handled by the parameterless
                ' ApplyFieldSecurity at the end of MakeDataBindings.
                If CType(db.binding.DataSource, Control).DataBindings.Count = 0 Then ' DataSource not bind by BindingManager
                    If arrSecurityPendingControls Is Nothing Then arrSecurityPendingControls = New ArrayList
                    arrSecurityPendingControls.Add(New BindingControls(db))
                ElseIf CType(db.binding.DataSource, IFieldSecurity).FieldRestriction = FieldRestriction.ReadOnly Then
                    CType(db.control, IFieldSecurity).FieldRestriction = FieldRestriction.ReadOnly
                Else
                    ' Here the DataSource must be a Control as well as an IProviderControl and
                    ' an IFieldSecurity, because it is cast to all three.
                    Dim dsrc As IProviderControl = CType(db.binding.DataSource, IProviderControl)
                    strEntityName = dsrc.EntityName
                    strFieldName = db.binding.BindingMemberInfo.BindingField
                    CType(db.control, IFieldSecurity).FieldRestriction = ExpertisApp.GetFieldRestriction(strEntityName, strFieldName)
                End If
            ElseIf TypeOf db.binding.DataSource Is IDataManager Then
                Dim dataManager As IDataManager = CType(db.binding.DataSource, IDataManager)
                strEntityName = dataManager.EntityName
                strFieldName = db.binding.BindingMemberInfo.BindingField
                restriction = ExpertisApp.GetFieldRestriction(strEntityName, strFieldName)
                ' An entity denied write turns an unrestricted field (Zero) into TextBox. Any
                ' explicit field restriction is kept as is.
                If (dataManager.Restriction And EntityRestriction.DeniedWrite) AndAlso restriction = FieldRestriction.Zero Then
                    CType(db.control, IFieldSecurity).FieldRestriction = FieldRestriction.TextBox
                Else
                    CType(db.control, IFieldSecurity).FieldRestriction = restriction
                End If
            End If
        End If

    End Sub

    Private Sub ApplyFieldSecurity()
        Dim i As Integer
        Dim bc As BindingControls
        If Not arrSecurityPendingControls Is Nothing Then
            For i = 0 To arrSecurityPendingControls.Count - 1
                bc = CType(arrSecurityPendingControls(i), BindingControls)
                ' This repeats the provider-control branch above for queued controls. It does
                ' not check again whether the source now has bindings.
                If CType(bc.DB.binding.DataSource, IFieldSecurity).FieldRestriction = FieldRestriction.ReadOnly Then
                    CType(bc.DB.control, IFieldSecurity).FieldRestriction = FieldRestriction.ReadOnly
                Else
                    Dim dsrc As IProviderControl = CType(bc.DB.binding.DataSource, IProviderControl)
                    Dim strEntityName As String = dsrc.EntityName
                    Dim strFieldName As String = bc.DB.binding.BindingMemberInfo.BindingField
                    CType(bc.DB.control, IFieldSecurity).FieldRestriction = ExpertisApp.GetFieldRestriction(strEntityName, strFieldName)
                End If
            Next
            arrSecurityPendingControls = Nothing
        End If
    End Sub

    ' Establece los enlaces de datos pendientes
    Private Sub MakeDataBindings() Implements IDataManager.MakeDataBindings
        If Not arrDataBindings Is Nothing Then
            ' The loop runs backwards because successful entries are removed by index inside
            ' it. Removing forwards would skip the entry after each removal.
            For index As Integer = arrDataBindings.Count - 1 To 0 Step -1
                Dim db As DataBinding = CType(arrDataBindings(index), DataBinding)

                ' A binding that throws is not removed from the pending list. It is tried
                ' again on the next retrieval, once more data may be present. Its field
                ' security is still applied in the Catch.
                Try
                    If Not db Is Nothing Then
                        db.control.DataBindings.Add(db.binding)
                        SeguirValorPendiente(db.binding)
                        ApplyFieldSecurity(db)
                    End If

                    ' Added for parsing values
                    AddHandler db.binding.Parse, AddressOf Me.BindingParse

                    arrDataBindings.RemoveAt(index)
                Catch
                    Try
                        ApplyFieldSecurity(db)
                        db.control.DataBindings.Remove(db.binding)
                    Catch
                        ' Nothing to do here
                    End Try
                End Try
            Next

            ' Once every binding has been attached, the list is released and TryDataBinding
            ' starts a new one for later bindings.
            If arrDataBindings.Count = 0 Then arrDataBindings = Nothing

            ' Deferred field security runs after all pending bindings have been tried.
            ' Provider controls bound earlier in this same pass have their restriction in
            ' place by then.
            ApplyFieldSecurity()
        End If
    End Sub

#Region " Retrieve & Update "

#Region " Properties "

    ''' <summary>
    ''' Devuelve la información para la actualización
    ''' </summary>
    <Browsable(False)> _
    Public ReadOnly Property RetrieveDataInfo() As RetrieveData Implements IDataManager.RetrieveDataInfo
        Get
            Return mobjRetrieveData
        End Get
    End Property

    ''' <summary>
    ''' Devuelve la información para la actualización
    ''' </summary>
    <Browsable(False)> _
    Public ReadOnly Property UpdateDataInfo() As UpdateData Implements IDataManager.UpdateDataInfo
        Get
            Return mobjUpdateData
        End Get
    End Property

    ''' <summary>
    ''' Asigna o devuelve la vista de datos
    ''' </summary>
    <Category("Expertis")> _
    Public Overridable Property ViewName() As String Implements IDataManager.ViewName
        Get
            Return mstrViewName
        End Get

        Set(ByVal Value As String)
            ' Setting a different view drops the loaded data. Setting the same view keeps it.
            If mstrViewName <> Value Then
                mstrViewName = Value
                mdtsDataSet = Nothing
                mtblTable = Nothing
            End If
        End Set

    End Property

    ''' <summary>
    ''' The designer finds ShouldSerializeViewName and ResetViewName by name. The view is
    ''' written only when it is not empty.
    ''' </summary>
    Private Function ShouldSerializeViewName() As Boolean

        Return Len(Me.ViewName) <> 0

    End Function

    Private Sub ResetViewName()

        Me.ViewName = Nothing

    End Sub


    ''' <summary>
    ''' Asigna o devuelve la entidad de noegocio
    ''' </summary>
    <Category("Expertis")> _
    Public Overridable Property EntityName() As String Implements IDataManager.EntityName
        Get
            Return mstrEntityName
        End Get

        Set(ByVal Value As String)
            ' Setting the entity immediately reloads its restriction from the session.
            mstrEntityName = Value
            GetSecurity()
        End Set

    End Property

    Private Function ShouldSerializeEntityName() As Boolean

        Return Len(Me.EntityName) <> 0

    End Function

    Private Sub ResetEntityName()

        Me.EntityName = Nothing

    End Sub

    ''' <summary>
    ''' Asigna o devuelve los campos para la navegación
    ''' </summary>
    <Category("Expertis")> _
    Public Overridable Property NavigationFields() As String Implements IDataManager.NavigationFields
        Get
            Return mstrNavigationFields
        End Get

        Set(ByVal Value As String)
            mstrNavigationFields = Value
        End Set

    End Property

    ''' <summary>
    ''' Sólo obtiene el nombre. Utiliza el propio de la forma (que es público)
    ''' </summary>
    Private ReadOnly Property Name_() As String Implements IDataManager.Name
        Get
            Return MyBase.Name
        End Get

    End Property

#End Region

    ''' <summary>
    ''' Devuelve los elementos necesitados
    ''' </summary>
    Public Function GetDataItems() As INeedData() Implements IDataManager.GetDataItems

        ' With no data items, Count - 1 is -1 and the array is empty. Items come out in the
        ' Hashtable's order, not in the order they were added.
        Dim arrData(DataItems.Count - 1) As INeedData

        DataItems.Values.CopyTo(arrData, 0)

        Return arrData
    End Function

    ''' <summary>
    ''' Actualiza los indicadores del DataItem cuando la recuperación
    ''' de datos se realiza a través de los métodos de negocio
    ''' </summary>
    Private Sub BusinessCalled1() Implements IDataManager.BusinessCalled
        ' Escapa al enlace de datos
        Dim cm As BindingManagerBase = Me.BindingContext(Me)

        If Not cm Is Nothing Then
            TomarValoresPendientes()
            cm.EndCurrentEdit()
            ' Ending the edit and refreshing the CurrencyManager makes bound controls show the
            ' values that the rules wrote into the row.
            CType(cm, CurrencyManager).Refresh()
        End If
    End Sub

    Public Function CallBusinessRules(ByVal entityName As String, ByVal data As BusinessCallData, Optional ByVal retrieveData As RetrieveData = Nothing) As BusinessData Implements IDataManager.CallBusinessRules
        ' An empty entity name returns Nothing without raising BusinessCalling or
        ' BusinessCalled.
        If Len(entityName) = 0 Then Return Nothing

        Dim e As New BusinessCallingEventArgs(entityName, data)

        OnBusinessCalling(e)

        If e.Cancel = True Then
            Return Nothing
        End If

        Dim objDataEngine As New DataEngine()

        Dim retData As BusinessData = objDataEngine.BusinessCall(entityName, data, retrieveData)
        Dim ea As New BusinessCalledEventArgs(entityName, retData)

        OnBusinessCalled(ea)

        ' BusinessCalled handlers can replace the result, so their version is returned, not
        ' the service's.
        Return ea.Data

    End Function

    Public Overridable ReadOnly Property BusinessRulesByDataManager() As Boolean Implements IDataManager.BusinessRulesByDataManager
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Manejador de eventos de modificación del
    ''' DataTable
    ''' </summary>
    ''' <param name="table"></param>
    Public Sub BindEditEvents(ByVal table As DataTable) Implements IDataManager.BindEditEvents

        If table Is Nothing Then Exit Sub

        RemoveHandler table.ColumnChanged, New DataColumnChangeEventHandler(AddressOf ColumnChanged)
        RemoveHandler table.RowDeleted, New DataRowChangeEventHandler(AddressOf RowDeleted)
        AddHandler table.ColumnChanged, New DataColumnChangeEventHandler(AddressOf ColumnChanged)
        AddHandler table.RowDeleted, New DataRowChangeEventHandler(AddressOf RowDeleted)

    End Sub

    ''' <summary>
    ''' BackColor is hidden from the designer, so derived forms do not write it out and the
    ''' colour set in the constructor is kept.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overrides Property BackColor() As Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal Value As Color)
            MyBase.BackColor = Value
        End Set
    End Property

#Region " Advanced Search "

    Public Event SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs)

    Public Event SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs)

    Private WithEvents mobjAdvancedSearch As AdvancedSearch

    ''' <summary>
    ''' Abre la búsqueda avanzada de la entidad
    ''' </summary>
    Public Sub OpenAdvancedSearch()
        ' Read denial silently prevents the advanced search from opening.
        If (Restriction And EntityRestriction.DeniedRead) <> 0 Then Exit Sub

        If mobjAdvancedSearch Is Nothing Then mobjAdvancedSearch = New AdvancedSearch()

        If Not mobjAdvancedSearch Is Nothing Then
            mobjAdvancedSearch.EntityName = EntityName
            mobjAdvancedSearch.PredefinedFilter = FilterCriteria
            mobjAdvancedSearch.Open()
        End If
    End Sub

    Protected Overridable Sub AdvancedSearch_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles mobjAdvancedSearch.SelectionChanged
        ' Only a non-empty selection navigates. The selected rows are sent as the position to
        ' move to.
        If Not e.Selected Is Nothing AndAlso e.Selected.Rows.Count > 0 Then
            OnSelectionChanged(e)
            GotoRecord(DataProviderActions.Navigate, Nothing, e.Selected)
        End If
    End Sub

    Private Sub AdvancedSearch_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles mobjAdvancedSearch.SetPredefinedFilter
        OnSetPredefinedFilter(e)
    End Sub

    Protected Sub OnSelectionChanged(ByVal e As AdvSearchSelectionChangedEventArgs)
        RaiseEvent SelectionChanged(Me, e)
    End Sub

    Protected Sub OnSetPredefinedFilter(ByVal e As AdvSearchFilterEventArgs)
        RaiseEvent SetPredefinedFilter(Me, e)
    End Sub

#End Region

    ''' <summary>
    ''' Parámetros de la acción que abre el formulario
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public Overridable Property Params() As Object
        Get
            Return mParams
        End Get
        Set(ByVal Value As Object)
            mParams = Value
        End Set
    End Property

    ''' <summary>
    ''' Información del programa
    ''' </summary>
    Public Property ProgramInfo() As Program
        Get
            Return mProgramInfo
        End Get
        Set(ByVal Value As Program)
            mProgramInfo = Value
        End Set
    End Property

    Private m_FindTextField As String

    <Category("Expertis")> _
    Public Property FindTextField() As String
        Get
            Return m_FindTextField
        End Get
        Set(ByVal Value As String)
            m_FindTextField = Value
        End Set
    End Property

    ''' <summary>
    ''' Se posiciona en el registro que contiene el valor buscado
    ''' </summary>
    Public Sub GotoRecord(ByVal valueToFind As String, Optional ByVal colFilterCriteria As IFilter = Nothing)
        GotoRecord(DataProviderActions.Navigate, colFilterCriteria, Nothing, valueToFind)
    End Sub

    ''' <summary>
    ''' Se posiciona en el registro según la acción indicada
    ''' </summary>
    Public Sub GotoRecord(Optional ByVal action As DataProviderActions = DataProviderActions.Navigate, Optional ByVal colFilterCirteria As IFilter = Nothing, Optional ByVal goToData As DataTable = Nothing)
        GotoRecord(action, colFilterCirteria, goToData, Nothing)
    End Sub

    Private Sub GotoRecord(ByVal action As DataProviderActions, ByVal colFilterCriteria As IFilter, ByVal goToData As DataTable, ByVal valueToFind As String)
        ' Navigation under a read-denied entity does nothing and raises no events.
        If (Restriction And EntityRestriction.DeniedRead) <> 0 Then Exit Sub
        ' A move under a filter lands on the filter's first record, also where the screen names the
        ' new-record action (MBOBRASEMOPE opens so on the user's operator); AddNew makes new records.
        If action = DataProviderActions.NewRecord AndAlso colFilterCriteria IsNot Nothing Then action = DataProviderActions.GoFirst

        Dim args As New NavigatingEventArgs(action)

        OnNavigating(args)

        If Not args.Cancel Then
            Me.RetrieveData(action, colFilterCriteria, goToData, valueToFind)

            ' An empty result returns the form to Initialize without raising Navigated. A
            ' missing table counts as Saved and raises Navigated.
            If Not CurrentData() Is Nothing AndAlso CurrentData().Rows.Count = 0 Then
                Me.RecordsState = RecordsState.Initialize
            Else
                Me.RecordsState = RecordsState.Saved
                OnNavigated(New NavigatedEventArgs(action))
            End If
        End If
    End Sub

    <Browsable(False)> _
    Public ReadOnly Property LastRetriveData() As DataSet
        Get
            Return mdtsDataSet
        End Get
    End Property

    <Browsable(False)> _
    Public ReadOnly Property LastRetriveDataAction() As DataProviderActions
        Get
            Return mlngLastRetriveDataAction
        End Get
    End Property

    ''' <summary>
    ''' Estado de los registros del formulario
    ''' </summary>
    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overridable Property RecordsState() As RecordsState
        Get
            Return mlngRecordsState
        End Get
        Set(ByVal Value As RecordsState)
            ' RecordStateChanged fires only on an actual change of state.
            If mlngRecordsState <> Value Then
                mlngRecordsState = Value
                OnRecordStateChanged(EventArgs.Empty)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Filtro aplicado a la recuperación de datos
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Public Overridable Property FilterCriteria() As IFilter
        Get
            Return mobjFilterCriteria
        End Get
        Set(ByVal Value As IFilter)
            mobjFilterCriteria = Value
        End Set
    End Property

    Private Function ShouldSerializeFilterCriteria() As Boolean

        Return Not FilterCriteria Is Nothing

    End Function

    Private Sub ResetFilterCriteria()

        FilterCriteria = Nothing

    End Sub

    ''' <summary>
    ''' Recupera los datos del formulario
    ''' </summary>
    Protected Sub RetrieveData(Optional ByVal action As DataProviderActions = DataProviderActions.All, Optional ByVal [where] As IFilter = Nothing, Optional ByVal goToData As DataTable = Nothing)
        Me.RetrieveData(action, [where], goToData, Nothing)
    End Sub

    Private Sub RetrieveData(ByVal action As DataProviderActions, ByVal [where] As IFilter, ByVal goToData As DataTable, ByVal valueToFind As String)
        If Me.DesignMode Then Exit Sub

        ' This must run before mobjRetrieveData is used. The first call creates it and scans
        ' the controls for data items. It also resets FilterCriteria to the form's filter,
        ' which the next lines then overwrite with the combined filter.
        BuildRetrieveDataInfo(action, False)

        Dim arrResults() As DataTable
        Dim objCriteria As IFilter = Nothing
        Dim objCombined As Filter

        ' Combinar el filtro del formulario con el indicado
        If Not FilterCriteria Is Nothing AndAlso Not [where] Is Nothing Then
            objCombined = New Filter()
            objCombined.Add(FilterCriteria)
            objCombined.Add([where])
            objCriteria = objCombined
        ElseIf Not FilterCriteria Is Nothing Then
            objCriteria = FilterCriteria
        ElseIf Not [where] Is Nothing Then
            objCriteria = [where]
        End If

        mobjRetrieveData.FilterCriteria = objCriteria

        ' A refresh is sent as Navigate, using the current table as the position, so the
        ' service reloads the record already shown.
        If action = DataProviderActions.Refresh Then
            action = DataProviderActions.Navigate
            goToData = CurrentData()
        End If

        ' An explicit position, such as the advanced search selection or the current table on
        ' refresh, overrides the one derived from the action.
        If goToData Is Nothing Then
            goToData = GetNavigationData(action)
        End If

        mobjRetrieveData.FindTextField = FindTextField

        arrResults = ExpertisApp.RetrieveFormData(action, mobjRetrieveData, goToData, valueToFind)

        ' When the service returns Nothing, the previous DataSet stays and is redistributed to
        ' the controls as if newly loaded.
        If Not arrResults Is Nothing Then

            ' Build result DataSet
            mdtsDataSet = New DataSet
            For Each dtTable As DataTable In arrResults
                mdtsDataSet.Tables.Add(dtTable)
            Next

        End If

        If Not mdtsDataSet Is Nothing Then
            ' While searching, ColumnChanged and RowDeleted are not wired to the new tables.
            ' Typing search values therefore does not change the record state.
            Dim enableEditEvents As Boolean = Not (Me.RecordsState = RecordsState.Search)
            ' RefreshData must come before MakeDataBindings. Pending bindings are attached to
            ' tables that must already be loaded.
            RefreshData(action, enableEditEvents)
            MakeDataBindings()
        End If
    End Sub

    ''' <summary>
    ''' Obtiene los datos del registro actual necesarios para la navegación
    ''' </summary>
    Private Function GetNavigationData(ByVal action As DataProviderActions) As DataTable
        ' Only Previous and Next send a position derived from the current record. Every other
        ' action sends none.
        If action = DataProviderActions.Previous Or action = DataProviderActions.[Next] Then
            If Not mobjRetrieveData.NavigationFields Is Nothing Then
                Dim dtNavigation As New DataTable

                ' NavigationFields comes from the ';'-separated property, for example
                ' "Code;Date" gives Code and Date. Each field must exist in the current table,
                ' and the table must have at least one row, or this throws.
                For Each strField As String In mobjRetrieveData.NavigationFields
                    Dim dcField As New DataColumn(strField, mtblTable.Columns(strField).DataType)
                    ' The column's DateTimeMode is set before it joins a table and before it
                    ' holds values. Once rows exist, the mode cannot be changed freely.
                    If dcField.DataType.Equals(GetType(DateTime)) Then
                        dcField.DateTimeMode = DataSetDateTime.Unspecified
                    End If
                    dtNavigation.Columns.Add(dcField)
                Next

                Dim drNavigation As DataRow = dtNavigation.NewRow()
                For Each dc As DataColumn In dtNavigation.Columns
                    ' Only the first row of the current table supplies the position.
                    drNavigation(dc.ColumnName) = mtblTable.Rows(0)(dc.ColumnName)
                Next

                dtNavigation.Rows.Add(drNavigation)
                ' AcceptChanges leaves the position row as Unchanged rather than Added.
                dtNavigation.AcceptChanges()

                Return dtNavigation
            End If

            ' With no navigation fields configured, the whole current table is sent as the
            ' position.
            Return mtblTable
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Actualizar los datos
    ''' </summary>
    ''' <param name="endCurrentEdit"></param>
    Public Overridable Sub UpdateData(Optional ByVal endCurrentEdit As Boolean = True)

        '' Verify security
        If (Restriction And EntityRestriction.DeniedWrite) AndAlso (ExpertisApp.SessionDescriptor.SecurityMode = SecurityMode.Activate) Then
            Dim strMessageError As String = "No tiene permisos para actualizar la entidad |."
            ' The entity name fills the | placeholder in the message.
            ExpertisApp.GenerateMessage(strMessageError, MessageBoxButtons.OK, MessageBoxIcon.Information, {EntityName})
            Exit Sub
        End If

        '' Create structure
        BuildRetrieveDataInfo(DataProviderActions.Update, endCurrentEdit)

        Dim arrResults() As DataTable = ExpertisApp.UpdateFormData(mobjUpdateData, mobjRetrieveData)

        If Not arrResults Is Nothing Then

            ' Build result DataSet
            mdtsDataSet = New DataSet
            For Each dtTable As DataTable In arrResults
                mdtsDataSet.Tables.Add(dtTable)
            Next

        End If

        ' Delete case
        If Not CurrentData() Is Nothing AndAlso CurrentData().Rows.Count > 0 AndAlso CurrentData().Rows(0).RowState = DataRowState.Deleted Then
            Dim args As New NavigatingEventArgs(DataProviderActions.First)

            OnNavigating(args)

            If Not args.Cancel Then
                RefreshData(DataProviderActions.First)
                OnNavigated(New NavigatedEventArgs(DataProviderActions.Navigate))
            End If
        Else
            RefreshData(DataProviderActions.Navigate)
        End If

        ' An empty table leaves the form in Initialize. Any other result, including no table
        ' at all, counts as Saved.
        If Not CurrentData() Is Nothing AndAlso CurrentData().Rows.Count = 0 Then
            Me.RecordsState = RecordsState.Initialize
        Else
            Me.RecordsState = RecordsState.Saved
        End If

    End Sub

    ''' <summary>
    ''' Cancelar las modificaciones
    ''' </summary>
    Public Overridable Sub CancelData()
        For Each item As INeedData In DataItems.Values
            item.CancelData()
        Next
    End Sub

    ''' <summary>
    ''' Preparar la estructura para el acceso a datos
    ''' </summary>
    ''' <param name="action"></param>
    ''' <param name="endEdit"></param>
    Protected Overridable Sub BuildRetrieveDataInfo(ByVal action As DataProviderActions, Optional ByVal endEdit As Boolean = False)
        Dim idataItem As INeedData

        ' Create retrieve data object if not created yet
        If mobjRetrieveData Is Nothing Then
            mobjRetrieveData = New RetrieveData()
            ' Enumerar los control importantes
            BuildCollections(Me.Controls)
        End If

        ' Configurar el objeto de recuperación con los datos de la forma
        With mobjRetrieveData
            .Restriction = Me.Restriction
            .Name = Me.Name
            .EntityName = mstrEntityName
            .FilterCriteria = mobjFilterCriteria
            .ViewName = mstrViewName
            .RequeryRecords = Me.RequeryRecords
        End With

        ' Update data object only in case of update
        If action = DataProviderActions.Update Then
            If mobjUpdateData Is Nothing Then
                mobjUpdateData = New UpdateData()
            End If

            With mobjUpdateData
                .Name = Me.Name
                .EntityName = mstrEntityName
                .CreateTransaction = mblnCreateTransaction
                ' The update takes the DataSet table named after the form's Name. A retrieval
                ' must have loaded mdtsDataSet before the first update, or this line throws.
                .Data = mdtsDataSet.Tables(Me.Name)
            End With
        End If

        ' Setup navigation fields
        If Not mstrNavigationFields Is Nothing Then
            mobjRetrieveData.NavigationFields = mstrNavigationFields.Split(";"c)
        End If

        ' If endEdit, end current edit in form binding
        If endEdit Then
            ' Ending the current edit pushes values still held in bound controls into the
            ' table before the update data is sent.
            ' (Under Mono the controls' values are taken first: see TomarValoresPendientes.)
            TomarValoresPendientes()
            Me.BindingContext(Me).EndCurrentEdit()
        End If

        ' Configure data item's retrieve data object
        If DataItems.Count > 0 Then
            ' Related and update info are rebuilt on every call, so entries from an earlier
            ' action do not pile up.
            mobjRetrieveData.RetrieveRelatedInfo.Clear()
            If action = DataProviderActions.Update Then mobjUpdateData.UpdateDataInfo.Clear()

            For Each idataItem In DataItems.Values

                ' If endEdit, end current edit in data item binding
                If endEdit Then
                    Me.BindingContext(idataItem).EndCurrentEdit()
                End If

                Dim objRelatedData As RelatedData = idataItem(action)

                If Not objRelatedData Is Nothing Then
                    ' Verifica que el DataItem implementa ISecurity
                    If idataItem.GetType().GetInterface(GetType(ISecurity).Name) IsNot Nothing Then
                        objRelatedData.Restriction = CType(idataItem, ISecurity).Restriction
                    End If

                    ' Add information to parent form's TableCollection.RetrieveInfoCollection
                    objRelatedData.Name = idataItem.Name
                    mobjRetrieveData.RetrieveRelatedInfo.Add(objRelatedData)
                End If

                ' Preparar los datos de actualización
                If action = DataProviderActions.Update Then
                    Dim objUpdatedData As UpdatedData = idataItem.UpdatedData
                    If Not objUpdatedData Is Nothing Then
                        ' Añadir los datos de actualización
                        objUpdatedData.Name = idataItem.Name
                        mobjUpdateData.UpdateDataInfo.Add(objUpdatedData)
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Compila los controles enlazados y los data items
    ''' </summary>
    ''' <param name="colControls">Colección de controles en esta forma</param>
    Private Sub BuildCollections(ByVal colControls As Control.ControlCollection)
        Dim ctl As Control

        ' Find items that exists in Data Manager
        For Each ctl In colControls
            If TypeOf ctl Is INeedData Then
                AddDataItem(CType(ctl, INeedData))
            End If

            If TypeOf ctl Is IChangeSender Then
                RegisterChangeSender(CType(ctl, IChangeSender))
            End If

            ' The items inside a control that keeps its own data (IOwnDataItems) are its own, not the form's.
            If ctl.Controls.Count > 0 AndAlso Not TypeOf ctl Is IOwnDataItems Then
                BuildCollections(ctl.Controls)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Refrescar los datos, distribuye los datos obtenidos a cada
    ''' control
    ''' </summary>
    ''' <param name="action"></param>
    ''' <param name="enableEditEvents"></param>
    Protected Overridable Sub RefreshData(Optional ByVal action As DataProviderActions = DataProviderActions.All, Optional ByVal enableEditEvents As Boolean = True)
        Dim ri As RelatedData
        Dim nd As INeedData
        Dim dt As DataTable

        ' Guardar[Se] la última acción realizada
        mlngLastRetriveDataAction = action

        ' Asignar resultados a los controles (forma y multi)
        If Not mdtsDataSet Is Nothing Then
            ' Change current data to first acquired dataset
            mtblTable = mdtsDataSet.Tables(Me.Name)

            ' Añadir al fomulario la detección de ediciones
            If Not IsNothing(mtblTable) Then
                ' Each call wires the handlers again. A table is never wired more than once.
                If enableEditEvents Then BindEditEvents(mtblTable)
                If BusinessRulesByDataManager Then EnableBusinessCall(mtblTable)
            End If

            ' Assign related retrieve data
            If Not mobjRetrieveData.RetrieveRelatedInfo Is Nothing Then
                For Each ri In mobjRetrieveData.RetrieveRelatedInfo
                    nd = CType(DataItems(ri.Name), INeedData)
                    ' A related result is delivered only when a data item with that name
                    ' exists and the DataSet has a table with that name.
                    If Not nd Is Nothing AndAlso mdtsDataSet.Tables.Contains(ri.Name) Then
                        dt = mdtsDataSet.Tables(ri.Name)
                        nd.SetData(action, dt)
                        ' Add data change managements
                        If Not dt Is Nothing Then
                            ' Añadir al fomulario la detección de ediciones
                            If enableEditEvents Then BindEditEvents(dt)
                            If nd.BusinessRulesByDataManager Then EnableBusinessCall(dt)
                        End If
                    End If
                Next
            End If

            ' change on all data
            If action = DataProviderActions.Initialize Then
                OnListChanged(New ListChangedEventArgs(ListChangedType.Reset, -1))
            ElseIf action = DataProviderActions.AddNew Then
                OnListChanged(New ListChangedEventArgs(ListChangedType.ItemAdded, 0))
            Else
                OnListChanged(New ListChangedEventArgs(ListChangedType.Reset, -1))
            End If
        End If
    End Sub

#Region " Diseño "

    ''' <summary>
    ''' Obtiene un DataSet de esquema para
    ''' Utilizar en modo diseño
    ''' </summary>
    <DesignOnly(True)> _
    Public Sub DesignTimeRetrieveData(ByVal dataSchema As DataSet)
        Dim ri As RelatedData
        Dim nd As INeedData
        Dim dt As DataTable

        ' Runs only in design mode and only when a view is set. Clearing DataItems and
        ' mobjRetrieveData forces the controls to be scanned again.
        If Not Me.DesignMode OrElse mstrViewName Is Nothing Then Exit Sub

        mdtsDataSet = dataSchema
        mobjRetrieveData = Nothing
        DataItems.Clear()

        BuildRetrieveDataInfo(DataProviderActions.Initialize)

        For Each ri In mobjRetrieveData.RetrieveRelatedInfo
            ' Only related items with their own view and a matching schema table are loaded.
            ' The item with that name must exist in DataItems.
            If Len(ri.ViewName) > 0 AndAlso mdtsDataSet.Tables.Contains(ri.Name) Then
                dt = mdtsDataSet.Tables(ri.Name)
                nd = CType(DataItems(ri.Name), INeedData)
                nd.SetData(DataProviderActions.Initialize, dt)
            End If
        Next

        If Not mdtsDataSet Is Nothing Then
            mtblTable = mdtsDataSet.Tables(Me.Name)
        End If

        OnListChanged(New ListChangedEventArgs(ListChangedType.PropertyDescriptorChanged, -1))
    End Sub
#End Region
#End Region
#End Region

    ''' <summary>
    ''' Comprueba si se ha producido algún cambio en el formulario y
    ''' pide la confirmación de aplicar después de que se produzca el 
    ''' evento de actualización
    ''' </summary>
    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)

        ' The base call raises the Closing event before the unsaved-changes check runs.
        MyBase.OnClosing(e)

        CkeckUpdateStateBeforeClose(e, True)

    End Sub

    ''' <summary>
    ''' Comprueba si se ha producido algún cambio en el formulario y
    ''' pide la confirmación de aplicar después de que se produzca el 
    ''' evento de actualización
    ''' </summary>
    ''' <param name="e">Información de los eventos del método</param>
    ''' <param name="closing">Si la llamada viene por el cierre del 
    ''' formulario o por la navegación</param>
    Private Sub CkeckUpdateStateBeforeClose(ByVal e As System.ComponentModel.CancelEventArgs, ByVal closing As Boolean)

        ' Leaving a Modified or New record first asks for confirmation. The text of the prompt
        ' depends on whether the form is closing or navigating.
        If Me.RecordsState = RecordsState.Modified OrElse Me.RecordsState = RecordsState.[New] Then

            If closing Then
                e.Cancel = ExpertisApp.GenerateMessage("¿Realmente desea cerrar el formulario?", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.No
            Else
                e.Cancel = ExpertisApp.GenerateMessage("¿Realmente desea abandonar el registro actual?", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.No
            End If

        End If

        If Not e.Cancel Then

            ' Only Modified records are offered a save. A New record is never saved from this
            ' prompt.
            If Me.RecordsState = RecordsState.Modified Then

                Select Case ExpertisApp.GenerateMessage("¿Desea guardar los cambios realizados?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation)

                    Case DialogResult.Cancel
                        e.Cancel = True
                        Exit Sub

                    Case DialogResult.Yes
                        ' UpdateChanges never sets e.Cancel. When validation fails or
                        ' RecordUpdating is cancelled nothing is saved, so the close or
                        ' navigation is cancelled.
                        UpdateChanges()
                        e.Cancel = mblnUpdateCancelled

                    Case Else
                End Select

            End If

        End If

    End Sub

    ''' <summary>
    ''' Pide confirmación a actualizar[se] o no los cambios
    ''' </summary>
    Protected Overridable Sub UpdateChanges()
        Dim args As New CancelEventArgs()

        mblnUpdateCancelled = True
        If Me.Validate() Then
            OnRecordUpdating(args)
            If Not args.Cancel Then
                mblnUpdateCancelled = False
                UpdateData(True)
                OnRecordUpdated(EventArgs.Empty)
                ChangesUpdated()
            Else
                Exit Sub
            End If
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Cambios actualizados
    ''' </summary>
    Protected Overridable Sub ChangesUpdated()
    End Sub

    Protected Overridable Sub OnRecordAdding(ByVal e As CancelEventArgs)
        RaiseEvent RecordAdding(Me, e)
    End Sub

    Protected Overridable Sub OnRecordAdded(ByVal e As EventArgs)
        RaiseEvent RecordAdded(Me, e)
    End Sub

    Protected Overridable Sub OnRecordDeleting(ByVal e As CancelEventArgs)
        RaiseEvent RecordDeleting(Me, e)
    End Sub

    Protected Overridable Sub OnRecordDeleted(ByVal e As EventArgs)
        RaiseEvent RecordDeleted(Me, e)
    End Sub

    Protected Overridable Sub OnRecordUpdating(ByVal e As CancelEventArgs)
        RaiseEvent RecordUpdating(Me, e)
    End Sub

    Protected Overridable Sub OnRecordUpdated(ByVal e As EventArgs)
        RaiseEvent RecordUpdated(Me, e)
    End Sub

    Protected Overridable Sub OnRecordCanceling(ByVal e As CancelEventArgs)
        RaiseEvent RecordCanceling(Me, e)
    End Sub

    Protected Overridable Sub OnRecordCanceled(ByVal e As EventArgs)
        RaiseEvent RecordCanceled(Me, e)
    End Sub

    Protected Overridable Sub OnNavigating(ByVal e As NavigatingEventArgs)
        ' Only Navigate actions check for unsaved changes. First, Previous, Next and AddNew
        ' navigate without asking.
        If e.Action = DataProviderActions.Navigate Then
            CkeckUpdateStateBeforeClose(e, False)
        End If

        ' Subscribers see Navigating only when the unsaved-changes check did not cancel it.
        If Not e.Cancel Then
            RaiseEvent Navigating(Me, e)
        End If

    End Sub

    Protected Overridable Sub OnNavigated(ByVal e As NavigatedEventArgs)
        RaiseEvent Navigated(Me, e)
    End Sub

    ''' <summary>
    ''' Devuelve la tabla actual
    ''' </summary>
    Protected Function CurrentData() As DataTable
        Return mtblTable
    End Function

#Region " Interfaz "

    ''' <summary>
    ''' Marca el registro como modificado cuando cambian los datos del formulario
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Protected Overridable Overloads Sub OnControlChangedHandler(ByVal sender As Object, Optional ByVal e As DataColumnChangeEventArgs = Nothing)


        ' Only a Saved record becomes Modified. New, Search and Initialize states ignore
        ' edits.
        If RecordsState = RecordsState.Saved Then
            RecordsState = RecordsState.Modified
        End If

    End Sub

    Protected Overridable Sub OnRecordStateChanged(ByVal e As EventArgs)

        RaiseEvent RecordStateChanged(Me, e)
    End Sub

#End Region

#Region " Enlaces "

    Protected Overridable Sub OnListChanged(ByVal e As ListChangedEventArgs)

        RaiseEvent ListChanged(Me, e)
    End Sub

#End Region

#Region " Edición "
    Protected Overrides Sub OnResize(ByVal eventargs As EventArgs)
        MyBase.OnResize(eventargs)

        If Not oRsz Is Nothing Then
            oRsz.OnResize()
        End If
    End Sub

    ''' <summary>
    ''' InitializeComponent calls this overload, so a ResizeHelper is created each time layout
    ''' resumes after the controls are built. Before that, OnResize does nothing.
    ''' </summary>
    Public Overloads Sub ResumeLayout(ByVal performLayout As Boolean)
        MyBase.ResumeLayout(performLayout)

        If Not Me.DesignMode Then
            oRsz = New ResizeHelper(Me)
        End If
    End Sub

    ''' <summary>
    ''' The default of True matches the constructor, so the designer writes KeyPreview only when
    ''' it is turned off.
    ''' </summary>
    <System.ComponentModel.DefaultValue(GetType(Boolean), "True")> _
    Public Overloads Property KeyPreview() As Boolean
        Get
            Return MyBase.KeyPreview
        End Get
        Set(ByVal Value As Boolean)
            MyBase.KeyPreview = Value
        End Set
    End Property
    ''' <summary>
    ''' Se produce al borrar un registro
    ''' </summary>
    ''' <param name="sender">El objeto que produce el evento</param>
    ''' <param name="e">Información de los eventos del método</param>
    Private Sub RowDeleted(ByVal sender As Object, ByVal e As DataRowChangeEventArgs)
        OnControlChangedHandler(sender)
    End Sub

    ''' <summary>
    ''' Se produce al modificar las columnas de un registro
    ''' </summary>
    ''' <param name="sender">El objeto que produce el evento</param>
    ''' <param name="e">Información de los eventos del método</param>
    Private Sub ColumnChanged(ByVal sender As Object, ByVal e As DataColumnChangeEventArgs)
        OnControlChangedHandler(sender, e)
    End Sub

#End Region

#Region " Business Call "

    ''' <summary>
    ''' Manejador de eventos de modificación del
    ''' DataTable
    ''' </summary>
    ''' <param name="table">DataTable que se está utilizando (cambiable)</param>
    Public Sub EnableBusinessCall(ByVal table As DataTable)

        If table Is Nothing Then Exit Sub

        RemoveHandler table.ColumnChanging, New DataColumnChangeEventHandler(AddressOf BRColumnChanging)
        AddHandler table.ColumnChanging, New DataColumnChangeEventHandler(AddressOf BRColumnChanging)

    End Sub

    ''' <summary>
    ''' Llamada a los métodos de negocio
    ''' </summary>
    ''' <param name="sender">La tabla</param>
    ''' <param name="e">Los datos de la columna y los valores propuestos por el control</param>
    Private Sub BRColumnChanging(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs)

        Dim table As DataTable
        table = CType(sender, DataTable)

        Dim notifier As INeedData

        ' The handler detaches itself before running the rules. ExecuteRules writes rule
        ' results back into this same row, and each write raises ColumnChanging again. Without
        ' the detach, every written column would re-enter the rules.
        RemoveHandler table.ColumnChanging, New DataColumnChangeEventHandler(AddressOf BRColumnChanging)

        Try

            ' ColumnChanging fires before the value is stored, so e.Row(e.Column) still holds
            ' the old value. Rules run only when AreDifferents reports the proposed and stored
            ' values as different, so re-typing the same value costs no rule call.
            If AreDifferents(e.ProposedValue, e.Row(e.Column)) Then

                ' Cargar los datos de llamada
                Dim data As New Expertis.Engine.BusinessCallData()
                ' The call data carries the row's current values plus, in NewData, the single
                ' column being changed with its proposed value. With Default version, a row
                ' under edit supplies its proposed values rather than the original ones.
                data.SetCurrentData(e.Row, DataRowVersion.[Default])
                CType(data.NewData, Dictionary(Of String, Object)).Add(e.Column.ColumnName, e.ProposedValue)

                ' Llamar a las reglas de negocio
                ExecuteRules(table, data, e.Row)

                ' Notificar el evento
                notifier = CType(DataItems(table.TableName), INeedData)
                If notifier Is Nothing Then
                    BusinessCalled1()
                Else
                    notifier.BusinessCalled()
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Re-attaching in Finally keeps rules active on this table even when
            ' AreDifferents, the rule call or the write-back throws. Otherwise one failed call
            ' would switch business rules off for the table for good.
            AddHandler table.ColumnChanging, New DataColumnChangeEventHandler(AddressOf BRColumnChanging)
        End Try
    End Sub

    ''' <summary>
    ''' Llamada a los métodos de negocio
    ''' </summary>
    ''' <param name="table">La tabla con el cambio</param>
    ''' <param name="data">Los datos de la llamada</param>
    ''' <param name="row"></param>
    Private Sub ExecuteRules(ByVal table As DataTable, ByVal data As BusinessCallData, ByVal row As DataRow)

        Dim dataItem As INeedData
        Dim objRetrieveData As RetrieveData = Nothing

        ' The table name chooses the entity. The form's table uses the form's EntityName and
        ' sends the form's RetrieveData along. A data item's table uses the entity from the
        ' item's Initialize RelatedData and sends no RetrieveData.
        dataItem = CType(DataItems(table.TableName), INeedData)
        Dim strEntityName As String
        If dataItem Is Nothing Then
            strEntityName = Me.EntityName
            objRetrieveData = mobjRetrieveData
        Else
            strEntityName = dataItem(DataProviderActions.Initialize).EntityName
        End If
        ' A table with no entity name gets no rule call. CallBusinessRules returns Nothing for
        ' an empty name as well, so this also skips raising BusinessCalling.
        If Len(strEntityName) = 0 Then Exit Sub

        ' Llamar a las reglas de negocio
        Dim objBusinessData As BusinessData = CallBusinessRules(strEntityName, data, objRetrieveData)

        ' Actualizar los valores
        If Not objBusinessData Is Nothing Then
            Dim dc As DataColumn
            For Each dc In table.Columns
                ' Only columns that the returned data contains and that are not read-only are
                ' written back. These writes raise ColumnChanged, so a Saved record becomes
                ' Modified. They do not re-raise the rules, because the ColumnChanging handler
                ' is detached at this point.
                If objBusinessData.Contains(dc.ColumnName) AndAlso Not dc.ReadOnly Then
                    row(dc) = objBusinessData(dc.ColumnName)
                End If
            Next
            ' When present, the entry under this key holds a DataSet whose tables replace the
            ' same-named tables in the form's DataSet and are pushed to the matching data
            ' items.
            Dim dsComked As DataSet = CType(objBusinessData.Item("@@CompKey@@"), DataSet)

            If Not dsComked Is Nothing Then

                ' Analize all tables in dsComked
                Dim strKeys(dsComked.Tables.Count - 1) As String
                Dim ii As Integer

                For ii = 0 To dsComked.Tables.Count - 1
                    strKeys(ii) = dsComked.Tables(ii).TableName
                Next

                For Each str As String In strKeys
                    Dim dt As DataTable = dsComked.Tables(str)
                    Dim dii As INeedData

                    ' A DataTable can belong to only one DataSet. It has to leave dsComked
                    ' before mdtsDataSet.Tables.Add accepts it.
                    dsComked.Tables.Remove(dt)

                    ' control the DataTable insertion on 
                    If mdtsDataSet.Tables.Contains(str) Then mdtsDataSet.Tables.Remove(str)
                    mdtsDataSet.Tables.Add(dt)

                    dii = CType(DataItems.Item(str), INeedData)
                    If Not dii Is Nothing Then
                        ' Replacement tables reach their data item as a Navigate load. Tables
                        ' with no matching data item are only stored in the DataSet.
                        dii.SetData(DataProviderActions.Navigate, dt)
                        If Me.RecordsState <> RecordsState.Search Then BindEditEvents(dt)
                        If dii.BusinessRulesByDataManager Then EnableBusinessCall(dt)
                    End If
                Next
            End If
        End If
    End Sub

    Protected Overridable Sub OnBusinessCalling(ByVal e As BusinessCallingEventArgs)
        RaiseEvent BusinessCalling(Me, e)
    End Sub

    Protected Overridable Sub OnBusinessCalled(ByVal e As BusinessCalledEventArgs)

        RaiseEvent BusinessCalled(Me, e)
    End Sub

#End Region

#Region " Show Methods "

    ''' <summary>
    ''' Sobrecarga del método ShowDialog()
    ''' </summary>
    ''' <returns>A DialogResult representing the result of the showed dialog</returns>
    Public Overloads Function ShowDialog() As System.Windows.Forms.DialogResult

        DialogFormSettings()
        ' Data is loaded before the dialog opens. Calling ShowDialog through a Form reference
        ' bypasses this overload and so skips the retrieval.
        Me.RetrieveData(DataProviderActions.All)
        Return MyBase.ShowDialog()

    End Function

    ''' <summary>
    ''' Sobrecarga del método ShowDialog()
    ''' </summary>
    ''' <param name="owner">Some object that implements IWin32Window that represents 
    ''' the top-level window that will own the modal dialog box</param>
    Public Overloads Function ShowDialog(ByVal owner As System.Windows.Forms.IWin32Window) As System.Windows.Forms.DialogResult

        DialogFormSettings()
        Me.RetrieveData(DataProviderActions.All)
        Return MyBase.ShowDialog(owner)

    End Function

    Private Sub DialogFormSettings()

        Me.HelpButton = False
        Me.MaximizeBox = False
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.WindowState = FormWindowState.Normal

    End Sub

    Private Sub BindingParse(ByVal sender As Object, ByVal e As ConvertEventArgs)
        If e.Value Is Nothing Then
            Exit Sub
        Else
            ' A cleared text box would otherwise send an empty string, which a numeric or date
            ' column cannot hold. Storing DBNull keeps the field empty.
            If TypeOf (e.Value) Is String AndAlso e.Value = String.Empty Then
                e.Value = DBNull.Value
            End If
        End If

    End Sub

#End Region

#Region " IChangeSender "
    ''' <summary>
    ''' Procesa la señal de los objeto que implementan IChangeSender
    ''' </summary>
    ''' <param name="sender">Objeto que origina el cambio</param>
    ''' <param name="e">Argumentos del evento</param>
    Protected Overridable Sub ChangeByChangeSender(ByVal sender As Object, ByVal e As EventArgs)
        If RecordsState = RecordsState.Saved Then
            RecordsState = RecordsState.Modified
        End If
    End Sub

    ''' <summary>
    ''' Permite a un objeto que implementa IChangeSender 
    ''' ser escuchado por el formulario
    ''' </summary>
    ''' <param name="sender"></param>
    Public Overridable Sub RegisterChangeSender(ByVal sender As IChangeSender)
        AddHandler sender.Change, AddressOf ChangeByChangeSender
    End Sub

#End Region

#Region " Actions "

    Private WithEvents mActions As Actions

    ''' <summary>
    ''' Actions collection
    ''' </summary>
    <Browsable(False), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property FormActions() As Actions
        Get
            If mActions Is Nothing Then mActions = New Actions()
            Return mActions
        End Get
    End Property

    ''' <summary>
    ''' Deny action change raising the CommandBar event
    ''' </summary>
    ''' <param name="act"></param>
    ''' <param name="index"></param>
    Private Sub mActions_CommandBarActionAdding(ByVal act As ActionBase, ByVal index As Integer) Handles mActions.CommandBarActionAdding
        OnCommandBarActionAdding(act, index)
    End Sub

    Protected Overridable Sub OnCommandBarActionAdding(ByVal act As ActionBase, ByVal index As Integer)
    End Sub

    ''' <summary>
    ''' Deny action removal raising the CommandBar event
    ''' </summary>
    ''' <param name="action"></param>
    Private Sub mActions_CommandBarActionDeleting(ByVal action As Cyrinex.Expertis.Engine.ActionBase) Handles mActions.CommandBarActionDeleting
        OnCommandBarActionDeleting(action)
    End Sub


    Protected Overridable Sub OnCommandBarActionDeleting(ByVal action As ActionBase)
    End Sub

    Protected Sub ExecuteAction(ByVal action As ActionInfo, ByVal data As DataTable)
        Try

            ' The action's assembly is checked before it runs. Only a missing assembly is
            ' reported here, and ProgramInfo must be set.
            ExpertisApp.CheckAssemblyVersion(action.AssemblyName, action.LastWriteTimeUtc)
            action.Execute(EntityName, ProgramInfo.ProgramID, data)

        Catch ex As System.IO.FileNotFoundException
            ExpertisApp.GenerateMessage("No se ha encontrado el ensamblado | .", MessageBoxButtons.OK, MessageBoxIcon.Error, action.AssemblyName)
        End Try
    End Sub

    ''' <summary>
    ''' Descargar las acciones desde el programInfo
    ''' </summary>
    Protected Sub LoadDescriptorActions()
        If Descriptor Is Nothing Then Exit Sub

        Dim currentGroup As Int32 = 0
        ' A separator divides existing actions from descriptor actions only when both are
        ' present. Another separator goes in wherever GroupIndex changes. For example, groups
        ' 1,1,2 after existing actions give: separator, action, action, separator, action.
        If Descriptor.Actions.Length > 0 Then
            If FormActions.Count > 0 Then AddSeparator()
            currentGroup = Descriptor.Actions(0).GroupIndex
        End If

        For Each currentAction As ActionInfo In Descriptor.Actions
            If currentGroup <> currentAction.GroupIndex Then
                AddSeparator()
                currentGroup = currentAction.GroupIndex
            End If
            FormActions.Add(currentAction)
        Next
    End Sub

    ''' <summary>
    ''' Program info descriptor
    ''' </summary>
    Public ReadOnly Property Descriptor() As ProgramDescriptor
        Get
            If ProgramInfo Is Nothing Then Return Nothing

            Return ExpertisApp.ProgramDescriptor(ProgramInfo.ProgramID)
        End Get
    End Property
#End Region

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        ' Modal dialogs lose the maximize and minimize boxes. Only administrators keep the
        ' help button.
        If Not Me.DesignMode AndAlso Modal Then
            MaximizeBox = False
            MinimizeBox = False

            HelpButton = ExpertisApp.Token.Group.IsAdmin
        End If

        MyBase.OnLoad(e)

        ' The title is translated after the base OnLoad, so titles set by Load handlers are
        ' translated too.
        Me.Text = ExpertisApp.Traslate(Me.Text)

        If Not Me.DesignMode Then
            LoadDescriptorActions()
        End If

        mLoaded = True
        If mActivatedBeforeLoad Then
            mActivatedBeforeLoad = False
            OnActivated(EventArgs.Empty)
        End If
    End Sub

    ' Mono raises Activated for an MDI child shown maximized (as ExpertisApp.OpenForm shows every
    ' program) while it creates the child's handle, before Load; .NET raises it after Load, and the
    ' screens' Activated handlers rest on what their Load sets. One raised before Load is held
    ' until Load has run.
    Private mLoaded As Boolean
    Private mActivatedBeforeLoad As Boolean

    Protected Overrides Sub OnActivated(ByVal e As System.EventArgs)
        If Not mLoaded Then
            mActivatedBeforeLoad = True
            Return
        End If
        MyBase.OnActivated(e)
    End Sub


    Overridable Sub AddSeparator()
    End Sub

    Protected Overrides Sub OnHelpButtonClicked(ByVal e As System.ComponentModel.CancelEventArgs)
        If Modal Then
            ' In a modal dialog the help button opens translation instead of the standard help
            ' mode.
            e.Cancel = True
            TranslationHelper.Translate(Me)
        Else
            MyBase.OnHelpButtonClicked(e)
        End If
    End Sub

#Region " Clases auxiliares "

    ' Enlace de datos pendiente de un control
    Private Class DataBinding
        Public control As Control
        Public binding As Binding

        Public Sub New(ByVal ctrl As Control, ByVal bdng As Binding)
            control = ctrl
            binding = bdng
        End Sub
    End Class

    ' Control pendiente de aplicar la seguridad
    Private Class BindingControls
        Public DB As DataBinding

        Public Sub New(ByVal dBind As DataBinding)
            DB = dBind
        End Sub
    End Class

#End Region

End Class
