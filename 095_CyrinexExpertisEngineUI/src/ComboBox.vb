' Makes a multi-column drop-down fill itself from rows that a form's data manager supplies, and
' exposes those rows as a read-only IBindingList whose only way to change is SetData. NeededData
' hands the manager the request built from ViewName, EntityName, the field lists, RelationMode and
' Filter, all stored in mNeededData. SetData then receives a DataTable, appends a blank row, binds
' its default view as DataSource, sorts it by ValueMember and raises ListChanged. RefreshValue
' then keeps the combo's own currency position on the row whose key equals Value. The class also
' applies entity and field security limits, raises Change for text edits made outside binding
' updates, and offers a right-click item that opens the entity's program.
#Region "Imports"
Imports System.ComponentModel
Imports Cyrinex.Expertis.Engine
#End Region

''' <summary>
''' The designer serializer is named by a type string, so it is resolved only when the designer
''' loads the control.
''' </summary>
<ToolboxBitmap(GetType(System.Windows.Forms.ComboBox)), System.ComponentModel.Design.Serialization.DesignerSerializer("Cyrinex.Expertis.Engine.UI.Design.ControlSerializer, Expertis.Engine.UI.Design", GetType(System.ComponentModel.Design.Serialization.CodeDomSerializer))> _
Public Class ComboBox
    Inherits Janus.Windows.GridEX.EditControls.MultiColumnCombo
    Implements ComponentModel.IBindingList, IProviderControl, INeedData, ISecurity, IFieldSecurity, IChangeSender

#Region " Miembros de IBindingList "

    '/// <summary>
    '/// Permite agregar un elemento al final de la matriz interna de elementos 
    '/// para IBindingList.
    '/// </summary>
    '/// <returns>
    '/// The IBindingList index where the value was inserted.
    '/// </returns>
    '/// <param name="value">
    '/// The object to add to the end of the array.
    '/// </param>
    Public Function Add(ByVal value As Object) As Integer Implements System.ComponentModel.IBindingList.Add
        ' Rows enter only through SetData, so every IList mutator throws, which matches IsReadOnly
        ' True and AllowNew False.
        Throw New NotSupportedException
    End Function

    '/// <summary>
    '/// Permite quitar todos los elementos del IBindingList.
    '/// </summary>
    Public Sub Clear() Implements System.ComponentModel.IBindingList.Clear
        ' To empty the list, call SetData with Nothing, which leaves Count at 0.
        Throw New NotSupportedException
    End Sub

    '/// <summary>
    '/// Determina si el objeto IBindingList incluye un elemento concreto.
    '/// </summary>
    '/// <returns>
    '/// true if the IBindingList contains the object, otherwise false.
    '/// </returns>
    '/// <param name="value">
    '/// The object to locate in the IBindingList if it exists.
    '/// </param>
    Public Function Contains(ByVal value As Object) As Boolean Implements System.ComponentModel.IBindingList.Contains
        Throw New NotSupportedException
    End Function

    '/// <summary>
    '/// Devuelve el índice en el IBindingList del objeto especificado.
    '/// </summary>
    '/// <returns>
    '/// The IBindingList index of the value.
    '/// </returns>
    '/// <param name="value">
    '/// The object to locate in the IBindingList.
    '/// </param>
    Public Function IndexOf(ByVal value As Object) As Integer Implements System.Collections.IList.IndexOf
        ' Positions inside the class come from mdvwDataView.Find in RefreshValue rather than from
        ' this member.
        Throw New NotSupportedException
    End Function

    '/// <summary>
    '/// Inserta un elemento en IBindingList en la posición especificada.
    '/// </summary>
    '/// <param name="value">
    '/// The object to insert. The value can be null for reference types.
    '/// </param>
    '/// <param name="index">
    '/// The zero-based index at which value should be inserted.
    '/// </param>
    Public Sub Insert(ByVal index As Integer, ByVal value As Object) Implements System.ComponentModel.IBindingList.Insert
        Throw New NotSupportedException
    End Sub

    '/// <summary>
    '/// Devuelve un valor que indica si IBindingList es de sólo lectura.
    '/// </summary>
    '/// <returns>
    '/// true if the IBindingList is read-only; otherwise, false.
    '/// </returns>
    Public ReadOnly Property IsReadOnly() As Boolean Implements System.Collections.IList.IsReadOnly
        Get
            ' True for every state, loaded or not, since no member below lets callers edit rows.
            Return True
        End Get
    End Property

    '/// <summary>
    '/// Quita la primera aparición del objeto especificado de IBindingList.
    '/// </summary>
    '/// <param name="value">
    '/// The object to remove from the IBindingList.
    '/// </param>
    Public Sub Remove(ByVal value As Object) Implements System.ComponentModel.IBindingList.Remove
        Throw New NotSupportedException
    End Sub

    '/// <summary>
    '/// Quita el elemento de IBindingList en el índice especificado.
    '/// </summary>
    '/// <param name="index">
    '/// The zero-based index of the item to remove.
    '/// </param>
    Public Sub RemoveAt(ByVal index As Integer) Implements System.ComponentModel.IBindingList.RemoveAt
        Throw New NotSupportedException
    End Sub

    '/// <summary>
    '/// Quita todas las propiedades adicionales que se hayan agregado de la 
    '/// matriz interna en IBindingList.
    '/// </summary>
    Public Sub RemoveSort() Implements System.ComponentModel.IBindingList.RemoveSort
        Throw New NotSupportedException
    End Sub

    '/// <summary>
    '/// Quita el índice de IBindingList que se agrega a la matriz interna del 
    '/// miembro.
    '/// </summary>
    Public Sub RemoveIndex(ByVal [property] As System.ComponentModel.PropertyDescriptor) Implements System.ComponentModel.IBindingList.RemoveIndex
        Throw New NotSupportedException
    End Sub

    '/// <summary>
    '/// Obtiene o establece el elemento de la matriz especificado en el índice 
    '/// especificado.
    '/// </summary>
    '/// <returns>
    '/// The value in the array at index.
    '/// </returns>
    '/// <param name="index">
    '/// The zero-based index of the item to locate.
    '/// </param>
    Default Public Property Item(ByVal index As Integer) As Object Implements System.ComponentModel.IBindingList.Item
        Get
            ' The check is on the table but the read is on the view; SetData assigns or clears
            ' both together. With no data the getter falls through and yields Nothing. Each read
            ' wraps the view row in a new BindingRow, and the index follows the view's order,
            ' which is sorted by ValueMember after SetData outside design mode.
            If Not mtblTable Is Nothing Then
                Return New BindingRow(mdvwDataView.Item(index).Row)
            End If
        End Get
        Set(ByVal Value As Object)

        End Set
    End Property

    '/// <summary>
    '/// Get a value indicating whether items can be added to the list.
    '/// </summary>
    Public ReadOnly Property IsFixedSize() As Boolean Implements System.Collections.IList.IsFixedSize
        Get
            Return False
        End Get
    End Property

    '/// <summary>
    '/// Copies the elements of the list to an <see cref="System.Array"/>,
    '/// starting at a particular <see cref="System.Array"/> index.
    '/// </summary>
    Public Sub CopyTo(ByVal array As System.Array, ByVal index As Integer) _
      Implements System.Collections.ICollection.CopyTo
        ' Copies the view's DataRowView items in their current sort order; with no data loaded the
        ' array is left untouched.
        If Not mdvwDataView Is Nothing Then
            mdvwDataView.CopyTo(array, index)
        End If
    End Sub

    '/// <summary>
    '/// Gets a value indicating whether access to the list is synchronized
    '/// (thread-safe).
    '/// </summary>
    Public ReadOnly Property IsSynchronized() As Boolean _
        Implements System.Collections.ICollection.IsSynchronized
        Get
            ' With no table the getter ends without Return and yields False.
            If Not mtblTable Is Nothing Then
                Return mtblTable.Rows.IsSynchronized
            End If
        End Get
    End Property

    '/// <summary>
    '/// Gets the number of elements contained in the list.
    '/// </summary>
    Public ReadOnly Property Count() As Integer Implements System.Collections.ICollection.Count
        Get
            ' The count includes the blank row SetData appends: a provider table of 3 rows gives 4
            ' here.
            If Not mdvwDataView Is Nothing Then
                Return mdvwDataView.Count
            Else
                Return 0
            End If
        End Get
    End Property

    '/// <summary>
    '/// A synchronization object used for synchronizing access to the list.
    '/// </summary>
    Public ReadOnly Property SyncRoot() As Object Implements System.Collections.ICollection.SyncRoot
        Get
            ' Yields Nothing until a table has been loaded.
            If Not mtblTable Is Nothing Then
                Return mtblTable.Rows.SyncRoot
            End If
        End Get
    End Property

    '/// <summary>
    '/// Returns an enumerator that can iterate through the list.
    '/// </summary>
    Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        If Not mdvwDataView Is Nothing Then
            Return mdvwDataView.GetEnumerator
        Else
            ' With no data loaded an empty enumerator is returned, so iterating yields nothing.
            Return (New Object() {}).GetEnumerator()
        End If
    End Function

    '/// <summary>
    '/// Registers a new object to be added to the list.
    '/// </summary>
    Public Function AddNew() As Object Implements System.ComponentModel.IBindingList.AddNew
        ' New rows can't be created through binding; AllowNew reports False to match.
        Throw New NotSupportedException
    End Function

    '/// <summary>
    '/// For a child collection this should return a value indicating whether 
    '/// existing objects can be edited.
    '/// </summary>
    Public ReadOnly Property AllowEdit() As Boolean Implements System.ComponentModel.IBindingList.AllowEdit
        Get
            ' Edit, add and remove all report False, in line with IsReadOnly.
            Return False
        End Get
    End Property

    '/// <summary>
    '/// For a child collection this should return a value indicating whether
    '/// new objects can be added to the list.
    '/// </summary>
    Public ReadOnly Property AllowNew() As Boolean Implements System.ComponentModel.IBindingList.AllowNew
        Get
            Return False
        End Get
    End Property

    '/// <summary>
    '/// For a child collection this should return a value indicating whether
    '/// existing objects can be deleted from the list.
    '/// </summary>
    Public ReadOnly Property AllowRemove() As Boolean Implements System.ComponentModel.IBindingList.AllowRemove
        Get
            Return False
        End Get
    End Property

    '/// <summary>
    '/// Sorting by an arbitrary property is not supported.
    '/// </summary>
    Public Sub ApplySort(ByVal [property] As System.ComponentModel.PropertyDescriptor, ByVal direction As System.ComponentModel.ListSortDirection) Implements System.ComponentModel.IBindingList.ApplySort
        ' The view's order is set only by SetData, to ValueMember, and isn't open to callers.
        Throw New NotSupportedException()
    End Sub

    Public Sub AddIndex(ByVal [property] As System.ComponentModel.PropertyDescriptor) Implements System.ComponentModel.IBindingList.AddIndex
        Throw New NotSupportedException
    End Sub

    ''' <summary>
    ''' Raised only through OnListChanged, which SetData calls with Reset at run time or
    ''' PropertyDescriptorChanged in design mode.
    ''' </summary>
    Public Event ListChanged As System.ComponentModel.ListChangedEventHandler Implements System.ComponentModel.IBindingList.ListChanged

    ReadOnly Property SortDirection() As System.ComponentModel.ListSortDirection Implements System.ComponentModel.IBindingList.SortDirection
        Get
            Throw New NotSupportedException()
        End Get
    End Property

    ReadOnly Property SortProperty() As System.ComponentModel.PropertyDescriptor Implements System.ComponentModel.IBindingList.SortProperty
        Get
            Throw New NotSupportedException()
        End Get
    End Property

    ReadOnly Property SupportsChangeNotification() As Boolean Implements System.ComponentModel.IBindingList.SupportsChangeNotification
        Get
            ' True because SetData announces each new table through ListChanged.
            Return True
        End Get
    End Property

    '/// <summary>
    '/// Gets a value indicating if searching is supported.
    '/// </summary>
    ReadOnly Property SupportsSearching() As Boolean Implements System.ComponentModel.IBindingList.SupportsSearching
        Get
            ' Searching through the interface is off; Find below throws.
            Return False
        End Get
    End Property

    Public Function Find(ByVal [property] As System.ComponentModel.PropertyDescriptor, ByVal key As Object) As Integer Implements System.ComponentModel.IBindingList.Find
        Throw New NotSupportedException
    End Function

    ReadOnly Property SupportsSorting() As Boolean Implements System.ComponentModel.IBindingList.SupportsSorting
        Get
            ' The internal view is sorted, but that sort isn't reported as a bindable sort, so
            ' IsSorted also stays False.
            Return False
        End Get
    End Property

    ReadOnly Property IsSorted() As Boolean Implements System.ComponentModel.IBindingList.IsSorted
        Get
            Return False
        End Get
    End Property

#End Region

#Region " Atributos Privados "

    ''' <summary>
    ''' Table handed over by the last SetData, with the extra blank row already in it; Nothing
    ''' before data arrives or after SetData with Nothing.
    ''' </summary>
    Private mtblTable As DataTable
    ''' <summary>
    ''' The table's DefaultView. It is the list behind Item, Count, CopyTo and GetEnumerator, and it
    ''' is also bound as DataSource.
    ''' </summary>
    Private mdvwDataView As DataView
    ''' <summary>
    ''' The request given to the data manager. It is created in the constructor with NoRelation and
    ''' holds ViewName, EntityName, the split field lists, RelationMode and FilterCriteria.
    ''' </summary>
    Private mNeededData As RelatedData
    ''' <summary>
    ''' Semicolon text kept as typed for the getter and serialization; its split form is stored in
    ''' mNeededData.
    ''' </summary>
    Private mstrPrimaryDataFields As String
    Private mstrSecondaryDataFields As String
    ''' <summary>
    ''' Stays True until a NoRelation combo has received data for an action other than Initialize;
    ''' from then on NeededData yields Nothing.
    ''' </summary>
    Private mblnCanRetrive As Boolean = True
    ''' <summary>
    ''' Set in OnValidating when base validation should run, cleared in OnValidated, so both events
    ''' run or neither does.
    ''' </summary>
    Private mblnValidating As Boolean
    ''' <summary>
    ''' Set in OnKeyDown for the numeric pad decimal key and consumed by the next OnKeyPress.
    ''' </summary>
    Private mKeyDecimal As Boolean
    ''' <summary>
    ''' Copied into mNeededData.FilterCriteria on every read of NeededData.
    ''' </summary>
    Private mFilter As IFilter
    ''' <summary>
    ''' Name looked up in DataBindings for the value binding, also used as the hidden value column
    ''' for EnumData sources.
    ''' </summary>
    Public Const BindableProperty As String = "Value"

#End Region

#Region " Constructor "

    ''' <summary>
    ''' Appearance comes from Settings. BackColor, FlatBorderColor and Font are hidden from
    ''' serialization, so every instance takes these values at construction. BorderStyle,
    ''' TextAlignment and VisualStyle carry DefaultValue attributes that match what is set here.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Sets color, font and border  using internal settings
        Me.BackColor = Settings.TextBoxBackColor

        Me.BorderStyle = Janus.Windows.GridEX.BorderStyle.Flat
        Me.FlatBorderColor = Settings.FlatBorderColor
        Me.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        Me.Font = Settings.TextBoxFont
        Me.TextAlignment = Janus.Windows.GridEX.TextAlignment.Near
        Me.ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Flat
        ' Together with OnPaint, a disabled combo keeps a white face and draws a border in
        ' FlatBorderColor.
        Me.DisabledBackColor = Color.White

        ' NoRelation here matches RelationMode's DefaultValue and ResetRelationMode.
        mNeededData = New RelatedData(Cyrinex.Expertis.Engine.RelationMode.NoRelation)
    End Sub

#End Region

#Region " Propiedades JIT "

    ''' <summary>
    ''' Nombre de la vista a usar para cargar los datos del origen del grupo
    ''' </summary>
    <Category("Expertis")> _
    Public Property ViewName() As String Implements IProviderControl.ViewName
        Get
            ' Any exception raised while reading mNeededData is swallowed, and the getter then
            ' yields Nothing.
            Try
                Return mNeededData.ViewName
            Catch : End Try
        End Get
        Set(ByVal Value As String)
            mNeededData.ViewName = Value
        End Set
    End Property

    Private Function ShouldSerializeViewName() As Boolean
        ' Len of Nothing is 0, so both Nothing and an empty name are left out of serialization.
        Return (Len(mNeededData.ViewName) <> 0)
    End Function

    Private Sub ResetViewName()
        mNeededData.ViewName = Nothing
    End Sub

    ''' <summary>
    ''' Especifica la entidad que se utilizara para obtener la vista pedida por el control.
    ''' </summary>
    ''' <remarks>
    ''' Este método solo debería ser utilizado cuando los controles no son
    ''' parte de una grilla y, no son controlados por un FormDataManager.
    ''' </remarks>
    <Category("Expertis")> _
    Public Property EntityName() As String Implements IProviderControl.EntityName
        Get
            Try
                Return mNeededData.EntityName
            Catch : End Try
        End Get
        Set(ByVal Value As String)
            mNeededData.EntityName = Value
            ' Refreshes _Restriction for the new entity; if there is no session, or the entity has
            ' no security entry, the previous restriction is kept.
            GetSecurity()
        End Set
    End Property

    Private Function ShouldSerializeEntityName() As Boolean
        Return (Len(mNeededData.EntityName) <> 0)
    End Function

    Private Sub ResetEntityName()
        mNeededData.EntityName = Nothing
    End Sub

    ''' <summary>
    ''' Lista de campos de datos principales, encapsulados por el control, separados por punto y coma
    ''' </summary>
    <Category("Expertis")> _
    Public Property PrimaryDataFields() As String Implements IProviderControl.PrimaryDataFields
        Get
            Return mstrPrimaryDataFields
        End Get
        Set(ByVal Value As String)
            mstrPrimaryDataFields = Value
            ' "A;B" is stored as {"A","B"}, while an empty string becomes one empty element {""}.
            ' Nothing clears the list in mNeededData.
            If Not mstrPrimaryDataFields Is Nothing Then mNeededData.PrimaryDataFields = mstrPrimaryDataFields.Split(";"c) Else mNeededData.PrimaryDataFields = Nothing
        End Set
    End Property

    Private Function ShouldSerializePrimaryDataFields() As Boolean
        Return (Len(mstrPrimaryDataFields) <> 0)
    End Function

    Private Sub ResetPrimaryDataFields()
        ' Resets through the property so the split copy in mNeededData is cleared as well.
        PrimaryDataFields = Nothing
    End Sub

    ''' <summary>
    ''' Lista de campos de datos secundarios, encapsulados por el control, separados por punto y coma
    ''' </summary>
    <Category("Expertis")> _
    Public Property SecondaryDataFields() As String Implements IProviderControl.SecondaryDataFields
        Get
            Return mstrSecondaryDataFields
        End Get
        Set(ByVal Value As String)
            mstrSecondaryDataFields = Value
            ' Same split rule as PrimaryDataFields; the raw text is what eleOpenForm_Click uses as
            ' the filter field.
            If Not mstrSecondaryDataFields Is Nothing Then mNeededData.SecondaryDataFields = mstrSecondaryDataFields.Split(";"c) Else mNeededData.SecondaryDataFields = Nothing
        End Set
    End Property

    Private Function ShouldSerializeSecondaryDataFields() As Boolean
        Return (Len(mstrSecondaryDataFields) <> 0)
    End Function

    Private Sub ResetSecondaryDataFields()
        SecondaryDataFields = Nothing
    End Sub

#End Region

#Region " Implementación de IProviderControl "

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False)> _
    Public Property DataManager() As IDataManager Implements INeedData.DataManager
        Get
            ' The containing form cast to IDataManager: Nothing when the control has no form, and
            ' an InvalidCastException when the form doesn't implement it. Assignments are ignored.
            Return DirectCast(Me.FindForm, IDataManager)
        End Get
        Set(ByVal Value As IDataManager)

        End Set
    End Property

#End Region

#Region " Implementación de INeedData "

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False)> _
    Private ReadOnly Property NeedDataName() As String Implements INeedData.Name
        Get
            ' The manager identifies this consumer by the control's Name.
            Return MyBase.Name
        End Get
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property UpdatedData() As UpdatedData Implements INeedData.UpdatedData
        Get

        End Get
    End Property

    Public Sub CancelData() Implements INeedData.CancelData

    End Sub

    Private ReadOnly Property INeedData_NeededData(ByVal action As DataProviderActions) As RelatedData Implements INeedData.NeededData
        Get
            ' Explicit interface member that forwards to NeededData, so the request logic sits in
            ' one place.
            Return NeededData(action)
        End Get
    End Property

    Friend ReadOnly Property NeededData(Optional ByVal action As DataProviderActions = DataProviderActions.Initialize) As RelatedData
        Get
            ' Yields mNeededData only while retrieval is allowed and the request validates. In
            ' every other case the getter ends without Return and yields Nothing.
            If mblnCanRetrive Then
                If mNeededData.Validate() Then
                    ' Copied on each read, so a Filter set after construction reaches the next
                    ' request.
                    mNeededData.FilterCriteria = Me.mFilter
                    ' Verificar si ya no se han traido los datos
                    Return mNeededData
                End If
            End If
        End Get
    End Property

    Public Sub SetData(ByVal action As Cyrinex.Expertis.Engine.DataProviderActions, ByVal data As DataTable) _
          Implements INeedData.SetData
        ' The cached table and view are cleared before the new table is examined, so SetData with
        ' Nothing leaves Count 0 and an empty enumeration.
        Me.mtblTable = Nothing
        Me.mdvwDataView = Nothing
        Me.DataSource = Nothing
        If Not data Is Nothing Then
            mtblTable = data
            ' The table passed in is changed in place: a blank row is appended, and AcceptChanges
            ' marks it Unchanged rather than Added. That row gives the list an empty choice.
            mtblTable.Rows.Add(mtblTable.NewRow)
            mtblTable.AcceptChanges()
            mdvwDataView = mtblTable.DefaultView
        End If
        ' Goes through the overloaded DataSource, which builds the drop-down columns and fills an
        ' empty ValueMember from the first column, so the sort below has a member to use.
        Me.DataSource = mdvwDataView
        If DesignMode Then
            ' In design mode the view isn't sorted; the schema change is announced so designers
            ' rebuild their columns.
            Me.OnListChanged(New ComponentModel.ListChangedEventArgs(ListChangedType.PropertyDescriptorChanged, -1))
        ElseIf Not mdvwDataView Is Nothing Then
            ' Sorting by ValueMember is what lets RefreshValue locate the current Value with
            ' DataView.Find.
            mdvwDataView.Sort = Me.ValueMember
            ' Data delivered for Initialize never locks the combo; any other action does so only
            ' when RelationMode is NoRelation.
            If mNeededData.RelationMode = Cyrinex.Expertis.Engine.RelationMode.NoRelation AndAlso action <> DataProviderActions.Initialize Then
                mblnCanRetrive = False
            End If
            ' Reset tells bound consumers to reread the whole list.
            Me.OnListChanged(New ComponentModel.ListChangedEventArgs(ListChangedType.Reset, -1))
        End If
    End Sub

    Public Sub BusinessCalled() Implements INeedData.BusinessCalled

    End Sub

    Public ReadOnly Property BusinessRulesByDataManager() As Boolean Implements INeedData.BusinessRulesByDataManager
        Get
            ' False for every instance, so no business rules are run through the data manager for
            ' this combo.
            Return False
        End Get
    End Property

    Private Function GetCurrentID(Optional ByVal generate As Boolean = True) As Guid Implements INeedData.GetCurrentID
    End Function

    Sub SetCurrentLink(ByVal parentLinkFields() As String, ByVal linkFields() As String, ByRef row As DataRow) Implements INeedData.SetCurrentLink
    End Sub

    Private ReadOnly Property ID() As Integer Implements INeedData.ID
        Get
            ' Identity is the instance hash code, so it lasts only for the life of the control.
            Return Me.GetHashCode()
        End Get
    End Property

    Private Property ParentData() As INeedData Implements INeedData.ParentData
        Get
            ' The combo takes part in no parent and child link, so ParentData, LinkFields and
            ' ParentLinkFields all yield Nothing and ignore assignments.
            Return Nothing
        End Get
        Set(ByVal Value As INeedData)

        End Set
    End Property

    Private Property LinkFields() As String() Implements INeedData.LinkFields
        Get
            Return Nothing
        End Get
        Set(ByVal Value As String())

        End Set
    End Property

    Private Property ParentLinkFields() As String() Implements INeedData.ParentLinkFields
        Get
            Return Nothing
        End Get
        Set(ByVal Value As String())

        End Set
    End Property

#End Region

#Region "Manejo de Seguridad"
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public Property UpdateOrder() As Integer Implements INeedData.UpdateOrder
        Get
            ' Always 0; assignments are ignored.
            Return 0
        End Get
        Set(ByVal Value As Integer)

        End Set
    End Property
    ''' <summary>
    ''' Filled by GetSecurity from the session's security for EntityName and exposed through
    ''' Restriction.
    ''' </summary>
    Dim _Restriction As EntityRestriction
    Private Function GetSecurity() As Integer
        If Not ExpertisApp.SessionDescriptor Is Nothing Then
            ' ContainsKey is checked before indexing, so an entity with no entry leaves
            ' _Restriction as it was.
            If ExpertisApp.SessionDescriptor.Security.ContainsKey(EntityName) Then
                _Restriction = CType(ExpertisApp.SessionDescriptor.Security(EntityName), EntitySecurity).Restriction
            End If
        End If
    End Function
    Public ReadOnly Property Restriction() As EntityRestriction Implements ISecurity.Restriction
        Get
            Return Me._Restriction
        End Get
    End Property

    <DefaultValue(True)> _
    Public Overloads Property Visible() As Boolean
        Get
            Return MyBase.Visible
        End Get
        Set(ByVal Value As Boolean)
            ' Once FieldRestriction is Hidden, requests to show the control are dropped; hiding is
            ' always applied.
            If (Value And _FieldRestriction = FieldRestriction.Hidden) Then Exit Property
            MyBase.Visible = Value
        End Set
    End Property

    <DefaultValue(False)> _
    Public Overloads Property [ReadOnly]() As Boolean
        Get
            Return MyBase.[ReadOnly]
        End Get
        Set(ByVal Value As Boolean)
            Dim op = (_FieldRestriction = FieldRestriction.ReadOnly)
            ' Once FieldRestriction is ReadOnly, requests to make the control editable are
            ' dropped; making it read-only always works.
            If (Value = False AndAlso op) Then Exit Property
            MyBase.ReadOnly = Value
        End Set
    End Property
    Dim _FieldRestriction As FieldRestriction
    <DefaultValue(GetType(FieldRestriction), "None")> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property FieldRestriction() As FieldRestriction Implements IFieldSecurity.FieldRestriction
        Get
            Return _FieldRestriction
        End Get
        Set(ByVal Value As FieldRestriction)
            ' Hidden hides the control and ReadOnly locks it. Any other value is only stored and
            ' doesn't undo an earlier hide or lock, though the guards in Visible and ReadOnly then
            ' let that be done.
            _FieldRestriction = Value
            If Value = FieldRestriction.Hidden Then
                Visible = False
            ElseIf Value = FieldRestriction.ReadOnly Then
                Me.ReadOnly = True
            End If
        End Set
    End Property
#End Region

    Public Overridable Sub OnListChanged(ByVal e As System.ComponentModel.ListChangedEventArgs)
        ' Overridable so a derived control can intercept the notifications that SetData raises.
        RaiseEvent ListChanged(Me, e)
    End Sub

    ''' <summary>
    ''' Keeps the currency manager for this control's own list in step with Value, so the manager's
    ''' Current row is the row selected in the drop-down.
    ''' </summary>
    Private Sub RefreshValue()
        If Not mdvwDataView Is Nothing Then
            Dim cm As CurrencyManager
            Dim intIndex As Integer
            ' BindingContext(Me) uses the combo itself, an IBindingList, as the data source, which
            ' is why the list members above must answer.
            cm = Me.BindingContext(Me)
            If Not cm Is Nothing Then
                ' While SetData rebinds, the value changes before the view gets its sort column;
                ' the position is set once the view is sorted.
                If Not Me.Text Is Nothing AndAlso Len(mdvwDataView.Sort) > 0 Then
                    ' Find searches the ValueMember sort key: with Value 7 at view index 2 the
                    ' position becomes 2. When no row matches, Find returns -1 and that is
                    ' assigned.
                    intIndex = mdvwDataView.Find(Me.Value)
                    cm.Position = intIndex
                End If
            End If
        End If
    End Sub

#Region "Formato"

    ''' <summary>
    ''' Each format property shadows the base one to attach a DefaultValue or hide it from
    ''' serialization; reads and writes pass straight through.
    ''' </summary>
    <DefaultValue(GetType(Janus.Windows.GridEX.BorderStyle), "Flat")> _
    Public Overloads Property BorderStyle() As Janus.Windows.GridEX.BorderStyle
        Get
            Return MyBase.BorderStyle
        End Get
        Set(ByVal Value As Janus.Windows.GridEX.BorderStyle)
            MyBase.BorderStyle = Value
        End Set
    End Property

    <DefaultValue(GetType(Janus.Windows.GridEX.TextAlignment), "Near")> _
    Public Overloads Property TextAlignment() As Janus.Windows.GridEX.TextAlignment
        Get
            Return MyBase.TextAlignment
        End Get
        Set(ByVal Value As Janus.Windows.GridEX.TextAlignment)
            MyBase.TextAlignment = Value
        End Set
    End Property

    ''' <summary>
    ''' Never serialized, so each instance keeps the Settings color given in the constructor.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overloads Property FlatBorderColor() As System.Drawing.Color
        Get
            Return MyBase.FlatBorderColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            MyBase.FlatBorderColor = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overloads Property BackColor() As System.Drawing.Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            MyBase.BackColor = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overloads Overrides Property Font() As System.Drawing.Font
        Get
            Return MyBase.Font
        End Get
        Set(ByVal Value As System.Drawing.Font)
            MyBase.Font = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overloads Property AutoScrollMargin() As System.Drawing.Size
        Get
            Return MyBase.AutoScrollMargin
        End Get
        Set(ByVal Value As System.Drawing.Size)
            MyBase.AutoScrollMargin = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overloads Property AutoScrollMinSize() As System.Drawing.Size
        Get
            Return MyBase.AutoScrollMinSize
        End Get
        Set(ByVal Value As System.Drawing.Size)
            MyBase.AutoScrollMinSize = Value
        End Set
    End Property

    <DefaultValue(GetType(Janus.Windows.GridEX.VisualStyle), "Office2003")> _
    Public Overloads Property VisualStyle() As Janus.Windows.GridEX.VisualStyle
        Get
            Return MyBase.VisualStyle
        End Get
        Set(ByVal Value As Janus.Windows.GridEX.VisualStyle)
            MyBase.VisualStyle = Value
        End Set
    End Property

    ''' <summary>
    ''' Hidden from the property grid; the constructor still sets its ButtonAppearance.
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overloads ReadOnly Property ControlStyle() As Janus.Windows.GridEX.ControlStyle
        Get
            Return MyBase.ControlStyle
        End Get
    End Property

    ''' <summary>
    ''' Hidden from the property grid; DataSource and DesignTimeLayout configure it in code.
    ''' </summary>
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overloads ReadOnly Property DropDownList() As Janus.Windows.GridEX.GridEXDropDown
        Get
            Return MyBase.DropDownList
        End Get
    End Property

    <System.ComponentModel.Browsable(False)> _
    Public Overloads Property DesignTimeLayout() As Janus.Windows.GridEX.GridEXLayout
        Get
            Return MyBase.DesignTimeLayout
        End Get
        Set(ByVal Value As Janus.Windows.GridEX.GridEXLayout)
            MyBase.DesignTimeLayout = Value
            ' Each time a layout is assigned, the drop-down gets the flat border and the
            ' configured color again.
            DropDownList.BorderStyle = Janus.Windows.GridEX.BorderStyle.Flat
            DropDownList.FlatBorderColor = Settings.FlatBorderColor
        End Set
    End Property

#End Region

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overloads Property DataSource() As Object
        Get
            Return MyBase.DataSource
        End Get
        Set(ByVal Value As Object)
            ' Value types are ignored entirely. DataSet, DataViewManager and Nothing reach neither
            ' assignment below, so the base source stays as it was.
            If IsReference(Value) Then
                Dim cols As DataColumnCollection = Nothing
                If TypeOf Value Is DataSet Then
                ElseIf TypeOf Value Is DataViewManager Then
                ElseIf TypeOf Value Is DataTable Then
                    cols = CType(Value, DataTable).Columns
                ElseIf TypeOf Value Is DataView Then
                    cols = CType(Value, DataView).Table.Columns
                End If
                If Not IsNothing(cols) Then
                    ' Columns are built only when the drop-down has none, so columns from a layout
                    ' or an earlier load are kept. A table with columns A, B and C gives three
                    ' Text columns.
                    If DropDownList.Columns.Count = 0 Then
                        For Each col As DataColumn In cols
                            DropDownList.Columns.Add(col.ColumnName, Janus.Windows.GridEX.ColumnType.Text)
                        Next
                        ' A view of the session's enumerations (EnumData.EnumView) is keyed on its
                        ' Value and shows its Text alone, as an EnumData source is (below).
                        If cols.Contains(EnumData.MemberNameFieldKey) AndAlso cols.Contains(EnumData.ValueFieldKey) AndAlso cols.Contains(EnumData.TextFieldKey) Then
                            If Len(ValueMember) = 0 Then ValueMember = EnumData.ValueFieldKey
                            For Each c As Janus.Windows.GridEX.GridEXColumn In DropDownList.Columns
                                c.Visible = (c.DataMember = EnumData.TextFieldKey)
                            Next
                        End If
                    End If
                    ' Empty members take the first drop-down column whether it was just built or
                    ' already there: with A, B, C both ValueMember and DisplayMember become A.
                    If DropDownList.Columns.Count > 0 Then
                        If Len(ValueMember) = 0 Then
                            ValueMember = DropDownList.Columns(0).DataMember
                        End If
                        If Len(DisplayMember) = 0 Then
                            DisplayMember = DropDownList.Columns(0).DataMember
                        End If
                    End If
                    MyBase.DataSource = Value
                ElseIf TypeOf Value Is EnumData Then
                    ' An EnumData source gets a hidden column named by BindableProperty and a
                    ' visible Text column, with no headers, and is bound through its EnumView.
                    DropDownList.ColumnHeaders = Janus.Windows.GridEX.InheritableBoolean.False
                    Dim valueColumn As Janus.Windows.GridEX.GridEXColumn = DropDownList.Columns.Add(BindableProperty, Janus.Windows.GridEX.ColumnType.Text)
                    valueColumn.Visible = False
                    DropDownList.Columns.Add("Text", Janus.Windows.GridEX.ColumnType.Text)
                    ValueMember = BindableProperty
                    DisplayMember = "Text"
                    MyBase.DataSource = Value.EnumView
                End If
            End If
        End Set
    End Property

#Region "Reglas de Negocio"

    Public Overloads Property Value() As Object
        Get
            Return MyBase.Value
        End Get
        Set(ByVal data As Object)
            ' Only a real change, judged by AreDifferents, reaches the base control and
            ' BindingUtil.EndCurrentEdit; assigning an equal value raises nothing.
            If AreDifferents(MyBase.Value, data) Then
                MyBase.Value = data
                BindingUtil.EndCurrentEdit(Me, BindableProperty, data)
            End If
        End Set
    End Property

#End Region

    Private Sub ComboBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        ' LostFocus puts back Settings.TextBoxBackColor, so a BackColor set elsewhere is replaced
        ' after the first loss of focus.
        BackColor = Settings.GotFocusColor
    End Sub

    Private Sub ComboBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LostFocus
        BackColor = Settings.TextBoxBackColor
    End Sub

    Protected Overrides Sub OnValueChanged(ByVal e As System.EventArgs)
        MyBase.OnValueChanged(e)
        ' After the base raises ValueChanged, the list position is moved to the matching row.
        Me.RefreshValue()
    End Sub

#Region "Color Inactivo"

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
        ' When disabled, a 1-pixel border is drawn over the base painting. Width-1 and Height-1
        ' keep it inside the control: a 120x21 combo gets a rectangle from 0,0 to 119,20.
        If Enabled = False Then
            With e.Graphics
                Using pen As New Pen(Me.FlatBorderColor)
                Dim rect As New Rectangle(0, 0, Width - 1, Height - 1)
                .DrawRectangle(pen, rect)
                End Using
            End With
        End If
    End Sub

#End Region

#Region "Binding"

    Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
        ' Without a Value binding, base validation always runs. With an active binding it runs
        ' only when Value differs from the bound field: field 5 and Value 5 skip the Validating
        ' event.
        If Not Me.mblnValidating Then
            Dim bndg As Binding
            bndg = Me.DataBindings(BindableProperty)
            If bndg Is Nothing Then
                Me.mblnValidating = True
            ElseIf bndg.IsBinding Then
                Me.mblnValidating = Not AreEquals(Me.Value, bndg.BindingManagerBase.Current(bndg.BindingMemberInfo.BindingField))
            End If
        End If
        ' The flag stays set until OnValidated, so a second Validating before Validated runs again
        ' without rechecking the binding.
        If Me.mblnValidating Then MyBase.OnValidating(e)
    End Sub

    Protected Overrides Sub OnValidated(ByVal e As System.EventArgs)
        ' Validated is raised only after a Validating that actually ran, and then the flag is
        ' cleared for the next cycle.
        If Me.mblnValidating Then
            MyBase.OnValidated(e)
            Me.mblnValidating = False
        End If
    End Sub

#End Region

#Region "Permitir Punto decimal en el Pad numérico"
    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        MyBase.OnKeyDown(e)
        ' Only the numeric pad decimal key on an editable control marks the next key press for
        ' replacement.
        Me.mKeyDecimal = (e.KeyCode = Keys.Decimal AndAlso Not Me.ReadOnly)
    End Sub

    Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Me.mKeyDecimal Then
            Me.mKeyDecimal = False
            ' The key press is replaced by the first character of the current culture's decimal
            ' separator: with a "," separator the pad key types a comma.
            Dim e2 As New Windows.Forms.KeyPressEventArgs(CChar(System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator))
            MyBase.OnKeyPress(e2)
            ' If the base didn't take the replacement character, it is written over the selection
            ' directly. The original press is marked handled so the pad character isn't added as
            ' well.
            If Not e2.Handled Then MyBase.SelectedText = e2.KeyChar
            e.Handled = True
        Else
            MyBase.OnKeyPress(e)
        End If
    End Sub
#End Region

#Region "Ir Al 'Maestro', o ir al 'Detalle'."

    Protected Overrides Sub OnMouseUp(ByVal [me] As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseUp([me])
        ' Acts only on a right click when EntityName is set. The program registered for the entity
        ' is looked up, then the user's copy of it, and the menu is shown only when both exist.
        If [me].Button = Windows.Forms.MouseButtons.Right And Not EntityName Is Nothing Then
            Dim strProgramName As String
            strProgramName = ExpertisApp.SessionDescriptor.EntityProgram(Me.EntityName)
            If Not strProgramName Is Nothing Then
                Dim frmProgram As Program
                frmProgram = ExpertisApp.SessionDescriptor.UserPrograms(strProgramName)
                If Not frmProgram Is Nothing Then
                    If Not frmProgram.ProgramID.ToString() Is Nothing Then
                        eleOpenForm.Text = "Ir a " & frmProgram.FormCaption
                        eleOpenForm.Image = ExpertisApp.GetPicture(frmProgram.Icon, ExpertisApp.DefaultImagePath)
                        ' The Program is kept in Tag for eleOpenForm_Click to read.
                        eleOpenForm.Tag = frmProgram
                        ctmCombo.Show()
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub eleOpenForm_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles eleOpenForm.Click
        ' Tag is set only by OnMouseUp, so without a prior right click the click does nothing.
        If sender.tag Is Nothing Then Exit Sub
        Dim frmprogram As Program
        frmprogram = sender.tag
        If Not Me.Value Is Nothing AndAlso Not Me.Value Is DBNull.Value Then
            ' With a value, the program opens filtered on SecondaryDataFields Equal Value: field X
            ' and Value 12 give X = 12. With Nothing or DBNull it opens unfiltered.
            ExpertisApp.OpenForm(frmprogram.Alias, New FilterItem(Me.SecondaryDataFields, FilterOperator.Equal, Me.Value), Nothing, Nothing)
        Else
            ExpertisApp.OpenForm(frmprogram, Nothing, Nothing)
        End If
    End Sub

#End Region

#Region "Moving Foward by Pressing <ENTER>"

    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Enter acts as Tab while the list is closed, moving focus to the next control; with the
        ' list open Enter stays with the drop-down.
        If keyData = Keys.Enter AndAlso Not Me.DroppedDown Then keyData = Keys.Tab
        Return MyBase.ProcessDialogKey(keyData)
    End Function

#End Region

#Region " RelationMode "

    <Category("Expertis")> _
    <DefaultValue(GetType(Cyrinex.Expertis.Engine.RelationMode), "NoRelation")> _
    Public Property RelationMode() As Cyrinex.Expertis.Engine.RelationMode
        Get
            Return mNeededData.RelationMode
        End Get
        Set(ByVal Value As Cyrinex.Expertis.Engine.RelationMode)
            ' Only NoRelation makes SetData stop further retrieval after the first non-Initialize
            ' load.
            mNeededData.RelationMode = Value
        End Set
    End Property

    Private Function ShouldSerializeRelationMode() As Boolean
        Return (mNeededData.RelationMode <> Cyrinex.Expertis.Engine.RelationMode.NoRelation)
    End Function

    Private Sub ResetRelationMode()
        mNeededData.RelationMode = Cyrinex.Expertis.Engine.RelationMode.NoRelation
    End Sub

#End Region

#Region " Filter "

    Public Property Filter() As IFilter
        Get
            Return Me.mFilter
        End Get
        Set(ByVal Value As IFilter)
            ' Stored only; it takes effect on the next NeededData read.
            Me.mFilter = Value
        End Set
    End Property

    Private Function ShouldSerializeFilter() As Boolean
        Return Not (Me.mFilter Is Nothing)
    End Function

    Private Sub ResetFilter()
        Me.mFilter = Nothing
    End Sub

#End Region

#Region " IChangeSender "

    ''' <summary>
    ''' False until a binding is added. Format clears it and BindingComplete sets it, so text
    ''' changes pushed in by binding raise no Change.
    ''' </summary>
    Private canRaiseChange As Boolean = False
    Public Event Change(ByVal sender As Object, ByVal e As System.EventArgs) Implements IChangeSender.Change

    Protected Overrides Sub OnTextChanged(ByVal e As System.EventArgs)
        MyBase.OnTextChanged(e)

        ' Change fires only for an enabled, editable control.
        If canRaiseChange AndAlso Me.Enabled AndAlso Not Me.ReadOnly Then
            RaiseEvent Change(Me, EventArgs.Empty)
        End If
    End Sub

    Protected Overrides Sub OnBindingContextChanged(ByVal e As System.EventArgs)
        MyBase.OnBindingContextChanged(e)
        ' Removing before adding leaves one CollectionChanged subscription however often the
        ' binding context changes.
        RemoveHandler Me.DataBindings.CollectionChanged, AddressOf DataBindings_CollectionChanged
        AddHandler Me.DataBindings.CollectionChanged, AddressOf DataBindings_CollectionChanged
    End Sub

    Public Sub DataBindings_CollectionChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        Dim b As Binding = TryCast(e.Element, Binding)
        If Not b Is Nothing Then
            ' Each added binding is hooked for Format and BindingComplete and allows Change at
            ' once. A removed binding is unhooked, and canRaiseChange keeps its last value.
            If e.Action = ComponentModel.CollectionChangeAction.Add Then
                AddHandler b.Format, AddressOf Me.bndg_Format
                AddHandler b.BindingComplete, AddressOf Me.bndg_BindingComplete
                Me.canRaiseChange = True
            ElseIf e.Action = ComponentModel.CollectionChangeAction.Remove Then
                RemoveHandler b.Format, AddressOf Me.bndg_Format
                RemoveHandler b.BindingComplete, AddressOf Me.bndg_BindingComplete
            End If
        End If
    End Sub

    Sub bndg_BindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.BindingCompleteEventArgs)
        ' BindingComplete follows the push from the data source, so user edits after it raise
        ' Change again.
        Me.canRaiseChange = True
    End Sub

    Sub bndg_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs)
        ' Format runs as a bound value is sent to the control, so text changes from that push are
        ' muted until BindingComplete.
        Me.canRaiseChange = False
    End Sub


#End Region

End Class
