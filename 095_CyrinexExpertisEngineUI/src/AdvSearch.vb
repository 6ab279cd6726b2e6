' A Janus edit box that lets the user pick one record of an entity through an AdvancedSearch
' dialog or by typing. It also acts as a read-only IBindingList over the single-row DataTable it
' holds, so forms can bind to it and a data manager can feed it through INeedData.SetData. Setting
' Text or Value runs FindValue, which asks AdvancedSearch for matching rows, stores them through
' the private SetData, copies columns into the controls listed in ASSelectedFields and raises
' SelectionChanged. A choice made in the open dialog returns through
' mobjAdvancedSearch_SelectionChanged along the same SetData path. The value field is the first
' SecondaryDataFields entry, and the display field falls back to it. Field and entity restrictions
' from the session decide visibility, editing and whether the search may open.
Imports System.Drawing
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.ComponentModel.Design.Serialization
Imports System.Resources
Imports System.Globalization
Imports System.Windows.Forms

''' <summary>
''' At design time the control is written out by a custom CodeDom serializer from the design
''' assembly, and its toolbox icon is the bitmap embedded for this type.
''' </summary>
<DesignerSerializer("Cyrinex.Expertis.Engine.UI.Design.ControlSerializer, Expertis.Engine.UI.Design", GetType(CodeDomSerializer))> _
<ToolboxBitmap(GetType(AdvSearch))> _
Public Class AdvSearch
    Inherits Janus.Windows.GridEX.EditControls.EditBox
    Implements IBindingList, IProviderControl, INeedData, ISecurity, IFieldSecurity, IChangeSender

#Region "Atributos privados"

    ''' <summary>
    ''' The table last handed to SetData. Only row 0 feeds Value and Text, while the IBindingList
    ''' members expose all of its rows. Nothing means there is no selection.
    ''' </summary>
    Private mtblTable As DataTable
    ''' <summary>
    ''' Holds the view, entity and field lists given to the data manager through NeededData. The
    ''' complementary mode is chosen in the constructor.
    ''' </summary>
    Private mNeededData As RelatedData
    ''' <summary>
    ''' The raw semicolon-separated string is kept for the property getter. Its split form is copied
    ''' into mNeededData.
    ''' </summary>
    Private mstrPrimaryDataFields As String
    Private mstrSecondaryDataFields As String
    ''' <summary>
    ''' Built lazily by OpenAdvancedSearch or FindValue, and set to Nothing when EntityName changes
    ''' so the next use builds one for the new entity. WithEvents connects its events to the
    ''' handlers of the OpenAdvancedSearch region.
    ''' </summary>
    Private WithEvents mobjAdvancedSearch As AdvancedSearch
    ''' <summary>
    ''' OnValidating sets this when the text needs a lookup, and it is cleared on cancel or in
    ''' OnValidated. It decides whether the base Validating and Validated events are raised at all.
    ''' </summary>
    Private mblnValidating As Boolean

#End Region

#Region "Constantes"

    ''' <summary>
    ''' The property that data bindings attach to. SetData, Text and OnValidating test for a binding
    ''' under this name to decide whether the record or the search owns the text.
    ''' </summary>
    Public Const BindableProperty As String = "Text"

#End Region

#Region "Constructores"

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        ' These look settings are also re-declared below as hidden from serialization, so the
        ' values set here are not written into the form's designer code.
        Me.BackColor = Settings.TextBoxBackColor
        Me.BorderStyle = Janus.Windows.GridEX.BorderStyle.Flat
        Me.VisualStyle = Janus.Windows.GridEX.VisualStyle.Office2003
        FlatBorderColor = Settings.FlatBorderColor
        Font = Settings.TextBoxFont
        TextAlignment = TextAlignment.Near

        ' The button shows the search icon. Clicking it, or pressing F4, opens the advanced
        ' search.
        ButtonStyle = Janus.Windows.GridEX.EditControls.EditButtonStyle.Image
        Me.ButtonImageSize = New Size(15, 15)
        ControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Flat
        ControlStyle.ControlColor = Settings.FormBackColor
        ButtonImage = Resources.AdvSearchIcon.ToBitmap
        ' When the box is disabled it keeps a white background, and OnPaint draws its border by
        ' hand.
        Me.DisabledBackColor = Color.White

        ' The box reads the row of its view whose SecondaryDataFields match the record's
        ' PrimaryDataFields (none when the record has no value), read again when a rule changes
        ' them: a complementary relation. Read on its own it showed the first row of its view for
        ' an empty value.
        mNeededData = New RelatedData(RelationMode.ComplementaryMode)

    End Sub

#End Region

#Region "IProviderControl Implementation"

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property DataManager() As IDataManager Implements INeedData.DataManager
        Get
            ' The owning form is the data manager. Off a form, FindForm gives Nothing, so this
            ' returns Nothing. A form that does not implement IDataManager makes the cast fail.
            Return CType(MyBase.FindForm, IDataManager)
        End Get
        Set(ByVal Value As IDataManager)
            'It is not allowed to set another when this is on a form
        End Set
    End Property

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Private ReadOnly Property Name() As String Implements INeedData.Name
        Get
            Return MyBase.Name
        End Get
    End Property

    ''' <summary>
    ''' The explicit interface member passes the requested action on to the Friend property.
    ''' </summary>
    Private ReadOnly Property INeedData_NeededData(ByVal action As DataProviderActions) As RelatedData Implements INeedData.NeededData
        Get
            Return NeededData(action)
        End Get
    End Property

    ''' <summary>
    ''' Action defaults to All and is not read by the getter.
    ''' </summary>
    Friend ReadOnly Property NeededData(Optional ByVal Action As DataProviderActions = DataProviderActions.All) As RelatedData
        Get
            ' This returns Nothing when the related data does not validate. A search box not bound
            ' to a field of the record (a filter box of a query screen) has no data to read with
            ' the form: its rows come from its own search, so it is not filled with the first row
            ' of its entity.
            If mNeededData.Validate AndAlso MyBase.DataBindings.Count > 0 Then
                Return mNeededData
            End If
        End Get
    End Property

    <Browsable(False), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    ReadOnly Property UpdatedData() As UpdatedData Implements INeedData.UpdatedData
        Get
            ' The box only reads data and never reports rows to update.
            Return Nothing
        End Get
    End Property

    Public Sub CancelData() Implements INeedData.CancelData
    End Sub

    ''' <summary>
    ''' Entry point for the data manager after it has read the view for this box.
    ''' </summary>
    Public Sub SetData(ByVal Action As DataProviderActions, ByVal objData As DataTable) Implements INeedData.SetData

        ' A new record with no data leaves the current table, Value and Text as they are.
        If (objData Is Nothing) AndAlso (Action = DataProviderActions.AddNew) Then
            Exit Sub
        End If

        ' When Text is bound, the binding writes the text itself, so the private overload keeps
        ' it. When Text is unbound, the display column of row 0 replaces it.
        Dim objBinding As Windows.Forms.Binding = MyBase.DataBindings(AdvSearch.BindableProperty)

        If objBinding Is Nothing Then
            SetData(objData, False)
        Else
            SetData(objData, True)
        End If

    End Sub

    ''' <summary>
    ''' Stores the table, derives Value from row 0 and, unless SaveText is set, derives Text as
    ''' well. Then it tells bound consumers that the list changed.
    ''' </summary>
    Private Sub SetData(ByVal objData As DataTable, ByVal SaveText As Boolean)

        mtblTable = objData

        ' An empty table gets one blank row, accepted so that Rows(0) exists below. Value then
        ' becomes DBNull and Text becomes Nothing.
        If (Not mtblTable Is Nothing) AndAlso (mtblTable.Rows.Count = 0) Then
            mtblTable.Rows.Add(mtblTable.NewRow())
            mtblTable.AcceptChanges()
        End If

        ' With no SecondaryDataFields this is Nothing, and Len gives 0, so Value is left
        ' untouched.
        Dim strValueField As String = GetValueField()

        ' Len returns an Integer, and any nonzero length converts to True.
        If Len(strValueField) Then
            If Not mtblTable Is Nothing Then
                mValue = mtblTable.Rows(0).Item(strValueField)
            Else
                mValue = Nothing
            End If
        End If

        ' Example: DisplayField "Name" and row 0 Name = "Smith" make Text "Smith". A null Name
        ' clears the text instead of showing "DBNull".
        If Not SaveText Then
            Dim strDisplayField As String = GetDisplayField()

            If Len(strDisplayField) Then
                If Not mtblTable Is Nothing Then
                    With mtblTable.Rows(0)
                        If .IsNull(strDisplayField) Then
                            MyBase.Text = Nothing
                        Else
                            MyBase.Text = .Item(strDisplayField)
                        End If
                    End With
                Else
                    MyBase.Text = Nothing
                End If
            End If
        End If

        ' Binding managers listening to ListChanged get Reset at run time, which makes them read
        ' the rows again. In the designer they get PropertyDescriptorChanged instead.
        If Me.DesignMode() Then
            Me.OnListChanged(New ListChangedEventArgs(ListChangedType.PropertyDescriptorChanged, -1))
        Else
            Me.OnListChanged(New ListChangedEventArgs(ListChangedType.Reset, -1))
        End If

    End Sub

    ''' <summary>
    ''' Refreshing the form's CurrencyManager for this list pushes the current row back into the
    ''' controls bound to it.
    ''' </summary>
    Public Sub BusinessCalled() Implements INeedData.BusinessCalled
        CType(MyBase.FindForm.BindingContext(Me), CurrencyManager).Refresh()
    End Sub

    Public ReadOnly Property BusinessRulesByDataManager() As Boolean Implements INeedData.BusinessRulesByDataManager
        Get
            Return False
        End Get
    End Property

#End Region

#Region "INeedData Implementation"

    Private Function GetCurrentID(Optional ByVal Generate As Boolean = True) As System.Guid Implements Global.Cyrinex.Expertis.Engine.UI.INeedData.GetCurrentID
    End Function

    Public Sub SetCurrentLink(ByVal ParentLinkFields() As String, ByVal LinkFields() As String, ByRef Row As System.Data.DataRow) Implements INeedData.SetCurrentLink

    End Sub

    ''' <summary>
    ''' The identity is the object's hash code.
    ''' </summary>
    Private ReadOnly Property ID() As Integer Implements Global.Cyrinex.Expertis.Engine.UI.INeedData.ID
        Get
            Return Me.GetHashCode
        End Get
    End Property


    Private Property ParentData() As INeedData Implements Global.Cyrinex.Expertis.Engine.UI.INeedData.ParentData
        Get

        End Get
        Set(ByVal Value As Global.Cyrinex.Expertis.Engine.UI.INeedData)

        End Set
    End Property

    Private Property LinkFields() As String() Implements Global.Cyrinex.Expertis.Engine.UI.INeedData.LinkFields
        Get

        End Get
        Set(ByVal Value As String())

        End Set
    End Property

    Private Property ParentLinkFields() As String() Implements Global.Cyrinex.Expertis.Engine.UI.INeedData.ParentLinkFields
        Get

        End Get
        Set(ByVal Value As String())

        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(False)> _
    Property UpdateOrder() As Integer Implements INeedData.UpdateOrder
        Get
            Return 0
        End Get
        Set(ByVal Value As Integer)

        End Set
    End Property

#End Region

#Region "Propiedades"

    ''' <summary>
    ''' While FieldRestriction is Hidden, requests to show the box are ignored. Hiding it is always
    ''' passed through. In VB the comparison binds tighter than And.
    ''' </summary>
    <System.ComponentModel.DefaultValue(True)> Shadows Property Visible() As Boolean
        Get
            Return MyBase.Visible
        End Get
        Set(ByVal Value As Boolean)
            If Value And _FieldRestriction = FieldRestriction.Hidden Then
                Return
            Else
                MyBase.Visible = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Setting ReadOnly to True always passes. Clearing it is refused while the field restriction
    ''' is ReadOnly.
    ''' </summary>
    <System.ComponentModel.DefaultValue(False)> Shadows Property [ReadOnly]() As Boolean
        Get
            Return MyBase.ReadOnly
        End Get
        Set(ByVal Value As Boolean)
            If Value OrElse _FieldRestriction <> FieldRestriction.ReadOnly Then
                MyBase.ReadOnly = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Hidden hides the box and ReadOnly locks it. Any other value leaves Visible and ReadOnly as
    ''' they are, so lowering the restriction does not undo an earlier hide or lock.
    ''' </summary>
    <DefaultValue(GetType(FieldRestriction), "None"), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property FieldRestriction() As FieldRestriction Implements Global.Cyrinex.Expertis.Engine.UI.IFieldSecurity.FieldRestriction
        Get
            Return _FieldRestriction
        End Get
        Set(ByVal value As FieldRestriction)
            _FieldRestriction = value
            If value = FieldRestriction.Hidden Then
                Me.Visible = False
            ElseIf value = FieldRestriction.ReadOnly Then
                Me.ReadOnly = True
            End If
        End Set
    End Property

    ''' <summary>
    ''' Any exception from mNeededData is swallowed here, and the getter then returns Nothing.
    ''' </summary>
    <Category("Expertis")> _
    Public Property ViewName() As String Implements IProviderControl.ViewName
        Get
            Try
                Return mNeededData.ViewName
            Catch
            End Try
        End Get
        Set(ByVal Value As String)
            mNeededData.ViewName = Value
        End Set
    End Property

    ''' <summary>
    ''' The designer writes the value only when Len is nonzero, that is, when the string is not
    ''' empty.
    ''' </summary>
    Private Function ShouldSerializeViewName() As Boolean
        Return Len(mNeededData.ViewName)
    End Function

    Private Sub ResetViewName()
        mNeededData.ViewName = Nothing
    End Sub

    ''' <summary>
    ''' Changing the entity discards the search built for the old entity and reloads the entity
    ''' restriction from the session.
    ''' </summary>
    <Category("Expertis")> _
    Public Property EntityName() As String Implements IProviderControl.EntityName
        Get
            Try
                Return mNeededData.EntityName
            Catch
            End Try
        End Get
        Set(ByVal Value As String)
            mNeededData.EntityName = Value

            mobjAdvancedSearch = Nothing

            ' If the session has no entry for the entity, _Restriction keeps its previous value.
            GetSecurity()
        End Set
    End Property

    Private Function ShouldSerializeEntityName() As Boolean
        Return Len(mNeededData.EntityName)
    End Function

    Private Sub ResetEntityName()
        mNeededData.EntityName = Nothing
    End Sub

    ''' <summary>
    ''' "A;B" is split into {"A", "B"} for mNeededData. Setting Nothing keeps the array that
    ''' mNeededData already holds.
    ''' </summary>
    <Category("Expertis")> Public Property PrimaryDataFields() As String Implements IProviderControl.PrimaryDataFields
        Get
            Return mstrPrimaryDataFields
        End Get
        Set(ByVal Value As String)
            mstrPrimaryDataFields = Value
            If Not mstrPrimaryDataFields Is Nothing Then
                mNeededData.PrimaryDataFields = mstrPrimaryDataFields.Split(";")
            End If
        End Set
    End Property

    Private Function ShouldSerializePrimaryDataFields() As Boolean
        Return Len(mstrPrimaryDataFields)
    End Function

    ''' <summary>
    ''' Only the string is cleared here; mNeededData keeps its array.
    ''' </summary>
    Private Sub ResetPrimaryDataFields()
        mstrPrimaryDataFields = Nothing
    End Sub

    ''' <summary>
    ''' The first entry is the value field. Value is read from it, FindValue searches it when Value
    ''' is set, and eleOpenForm_Click filters on this property.
    ''' </summary>
    <Category("Expertis")> Public Property SecondaryDataFields() As String Implements IProviderControl.SecondaryDataFields
        Get
            Return mstrSecondaryDataFields
        End Get
        Set(ByVal Value As String)
            mstrSecondaryDataFields = Value
            If Not mstrSecondaryDataFields Is Nothing Then
                mNeededData.SecondaryDataFields = mstrSecondaryDataFields.Split(";")
            End If
        End Set
    End Property

    Private Function ShouldSerializeSecondaryDataFields() As Boolean
        Return Len(mstrSecondaryDataFields)
    End Function

    Private Sub ResetSecondaryDataFields()
        mstrSecondaryDataFields = Nothing
    End Sub

    ''' <summary>
    ''' _FieldRestriction is set through FieldRestriction and checked by Visible, ReadOnly,
    ''' OnButtonClick and OpenAdvancedSearch. _Restriction is filled by GetSecurity.
    ''' </summary>
    Private _FieldRestriction As FieldRestriction
    Private _Restriction As EntityRestriction

    ''' <summary>
    ''' Looks up the session's security table by EntityName, casts the entry to EntitySecurity and
    ''' stores its Restriction. It only runs when a session exists.
    ''' </summary>
    Private Function GetSecurity() As EntityRestriction
        If Not ExpertisApp.SessionDescriptor Is Nothing Then
            If ExpertisApp.SessionDescriptor.Security.ContainsKey(EntityName) Then
                _Restriction = CType(ExpertisApp.SessionDescriptor.Security.Item(EntityName), EntitySecurity).Restriction
            End If
        End If
    End Function

    Public ReadOnly Property Restriction() As EntityRestriction Implements ISecurity.Restriction
        Get
            Return _Restriction
        End Get
    End Property

#End Region

#Region "Implementación de la Interfaz IBindingList"

    ''' <summary>
    ''' The list is read-only over mtblTable's rows. Members that add, remove, sort, index or search
    ''' throw NotSupportedException, and the Allow and Supports flags report the same.
    ''' </summary>
    Public Function Add(ByVal value As Object) As Integer Implements System.Collections.IList.Add
        Throw New System.NotSupportedException()
    End Function

    Private Sub Clear() Implements System.Collections.IList.Clear
        Throw New System.NotSupportedException()
    End Sub

    Private Function Contains(ByVal value As Object) As Boolean Implements System.Collections.IList.Contains
        Throw New System.NotSupportedException()
    End Function

    ''' <summary>
    ''' This copies the raw DataRow objects, while Item wraps each row in a BindingRow. With no
    ''' table, nothing is copied.
    ''' </summary>
    Public Sub CopyTo(ByVal array As System.Array, ByVal index As Integer) Implements System.Collections.ICollection.CopyTo
        If Not mtblTable Is Nothing Then
            mtblTable.Rows.CopyTo(array, index)
        End If
    End Sub

    ''' <summary>
    ''' With no table, the getter falls through and returns 0.
    ''' </summary>
    Public ReadOnly Property Count() As Integer Implements System.Collections.ICollection.Count
        Get
            If Not mtblTable Is Nothing Then
                Return mtblTable.Rows.Count
            End If
        End Get
    End Property

    Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        If Not mtblTable Is Nothing Then
            Return mtblTable.Rows.GetEnumerator
        End If
    End Function

    Public Sub Insert(ByVal index As Integer, ByVal value As Object) Implements System.Collections.IList.Insert
        Throw New System.NotSupportedException()
    End Sub

    Public Function IndexOf(ByVal value As Object) As Integer Implements System.Collections.IList.IndexOf
        Throw New System.NotSupportedException()
    End Function

    Public Sub Remove(ByVal value As Object) Implements System.Collections.IList.Remove
        Throw New System.NotSupportedException()
    End Sub

    Public Sub RemoveAt(ByVal index As Integer) Implements System.Collections.IList.RemoveAt
        Throw New System.NotSupportedException()
    End Sub

    Public Sub RemoveSort() Implements IBindingList.RemoveSort
        Throw New System.NotSupportedException()
    End Sub

    Public Sub RemoveIndex(ByVal [property] As PropertyDescriptor) Implements IBindingList.RemoveIndex
        Throw New System.NotSupportedException()
    End Sub

    ''' <summary>
    ''' Each read wraps the row in a new BindingRow, and assigning an item is ignored. An index past
    ''' Count raises the DataRowCollection's error.
    ''' </summary>
    Default Public Property Item(ByVal index As Integer) As Object Implements System.Collections.IList.Item
        Get
            If Not mtblTable Is Nothing Then
                Return New BindingRow(mtblTable.Rows(index))
            End If
        End Get
        Set(ByVal Value As Object)

        End Set
    End Property

    Public ReadOnly Property IsFixedSize() As Boolean Implements System.Collections.IList.IsFixedSize
        Get
            Return False
        End Get
    End Property

    Public ReadOnly Property IsReadOnly() As Boolean Implements System.Collections.IList.IsReadOnly
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property IsSynchronized() As Boolean Implements System.Collections.ICollection.IsSynchronized
        Get
            If Not mtblTable Is Nothing Then
                Return mtblTable.Rows.IsSynchronized
            End If
        End Get
    End Property

    Public ReadOnly Property SyncRoot() As Object Implements System.Collections.ICollection.SyncRoot
        Get
            If Not mtblTable Is Nothing Then
                Return mtblTable.Rows.SyncRoot
            End If
        End Get
    End Property

    Public Function AddNew() As Object Implements IBindingList.AddNew
        Throw New System.NotSupportedException()
    End Function

    Public ReadOnly Property AllowEdit() As Boolean Implements IBindingList.AllowEdit
        Get
            Return False
        End Get
    End Property

    Public ReadOnly Property AllowNew() As Boolean Implements IBindingList.AllowNew
        Get
            Return False
        End Get
    End Property

    Public ReadOnly Property AllowRemove() As Boolean Implements IBindingList.AllowRemove
        Get
            Return False
        End Get
    End Property

    Public Sub ApplySort(ByVal [property] As PropertyDescriptor, ByVal direction As ListSortDirection) Implements IBindingList.ApplySort
        Throw New System.NotSupportedException()
    End Sub

    Public Sub AddIndex(ByVal [property] As PropertyDescriptor) Implements IBindingList.AddIndex
        Throw New System.NotSupportedException()
    End Sub

    Public Event ListChanged(ByVal sender As Object, ByVal e As ListChangedEventArgs) Implements IBindingList.ListChanged

    ''' <summary>
    ''' SetData calls this after every change of table, and handlers receive the box itself as
    ''' sender.
    ''' </summary>
    Public Overridable Sub OnListChanged(ByVal e As ListChangedEventArgs)
        RaiseEvent ListChanged(Me, e)
    End Sub

    Public ReadOnly Property SortDirection() As ListSortDirection Implements IBindingList.SortDirection
        Get
            Throw New System.NotSupportedException
        End Get
    End Property

    Public ReadOnly Property SortProperty() As PropertyDescriptor Implements IBindingList.SortProperty
        Get
            Throw New System.NotSupportedException()
        End Get
    End Property

    ''' <summary>
    ''' Binding managers may rely on ListChanged, which SetData raises with Reset at run time.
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

    Public Function Find(ByVal [property] As PropertyDescriptor, ByVal key As Object) As Integer Implements IBindingList.Find
        Throw New System.NotSupportedException()
    End Function

    Public ReadOnly Property IsSorted() As Boolean Implements IBindingList.IsSorted
        Get
            Return False
        End Get
    End Property

#End Region

#Region "Overriden properties"

    ''' <summary>
    ''' These re-declarations change only designer defaults or hide the property from serialization.
    ''' Each getter and setter passes straight to the base control.
    ''' </summary>
    <DefaultValue(GetType(Global.Janus.Windows.GridEX.BorderStyle), "Flat")> _
    Public Overloads Property BorderStyle() As Global.Janus.Windows.GridEX.BorderStyle
        Get
            Return MyBase.BorderStyle
        End Get
        Set(ByVal Value As Global.Janus.Windows.GridEX.BorderStyle)
            MyBase.BorderStyle = Value
        End Set
    End Property

    <DefaultValue(GetType(Global.Janus.Windows.GridEX.TextAlignment), "Near")> _
    Public Overloads Property TextAlignment() As Global.Janus.Windows.GridEX.TextAlignment
        Get
            Return MyBase.TextAlignment
        End Get
        Set(ByVal Value As Global.Janus.Windows.GridEX.TextAlignment)
            MyBase.TextAlignment = Value
        End Set
    End Property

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
    Overrides Property Font() As System.Drawing.Font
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

    <DefaultValue(GetType(Janus.Windows.GridEX.EditControls.EditButtonStyle), "Image")> _
    Public Overloads Property ButtonStyle() As Janus.Windows.GridEX.EditControls.EditButtonStyle
        Get
            Return MyBase.ButtonStyle
        End Get
        Set(ByVal Value As Janus.Windows.GridEX.EditControls.EditButtonStyle)
            MyBase.ButtonStyle = Value
        End Set
    End Property

    <DefaultValue(GetType(Janus.Windows.GridEX.VisualStyle), "Standard")> _
    Public Overloads Property VisualStyle() As Janus.Windows.GridEX.VisualStyle
        Get
            Return MyBase.VisualStyle
        End Get
        Set(ByVal Value As Janus.Windows.GridEX.VisualStyle)
            MyBase.VisualStyle = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overloads Property ButtonImageSize() As System.Drawing.Size
        Get
            Return MyBase.ButtonImageSize
        End Get
        Set(ByVal Value As System.Drawing.Size)
            MyBase.ButtonImageSize = Value
        End Set
    End Property

    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overloads Property ButtonImage() As System.Drawing.Image
        Get
            Return MyBase.ButtonImage
        End Get
        Set(ByVal Value As System.Drawing.Image)
            MyBase.ButtonImage = Value
        End Set
    End Property

    ''' <summary>
    ''' The style object itself is returned, so changes made through it reach the base control. It
    ''' is hidden because the constructor sets its colors.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property ControlStyle() As Janus.Windows.GridEX.ControlStyle
        Get
            Return MyBase.ControlStyle
        End Get
    End Property

    ''' <summary>
    ''' Nothing happens when the new text equals the current text, which stops a lookup from
    ''' triggering itself again through SetData.
    ''' </summary>
    Public Overrides Property Text() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal Value As String)
            If MyBase.Text <> Value Then
                MyBase.Text = Value

                Dim objBinding As Windows.Forms.Binding = MyBase.DataBindings(AdvSearch.BindableProperty)

                ' Without a binding on Text, the typed text is searched in the display field.
                ' FindValue's default ByText keeps the text as typed.
                If objBinding Is Nothing Then
                    FindValue(Me.Text, GetDisplayField, False)
                ElseIf objBinding.IsBinding Then
                    If [Global].AreEquals(Me.Text, objBinding.BindingManagerBase.Current(objBinding.BindingMemberInfo.BindingField)) = False Then
                        FindValue(Me.Text, GetDisplayField, False)
                        objBinding.BindingManagerBase.EndCurrentEdit()
                    End If
                Else
                    FindValue(Me.Text, GetDisplayField, False)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' The focus colors come from Settings, and LostFocus restores the normal background.
    ''' </summary>
    Private Sub AdvSearch_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.GotFocus
        Me.BackColor = Settings.GotFocusColor
    End Sub

    Private Sub AdvSearch_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LostFocus
        Me.BackColor = Settings.TextBoxBackColor
    End Sub

    ''' <summary>
    ''' The search opens only when the field restriction is exactly Normal.
    ''' </summary>
    Protected Overrides Sub OnButtonClick(ByVal e As System.EventArgs)
        MyBase.OnButtonClick(e)

        If Me.FieldRestriction = Cyrinex.Expertis.Engine.FieldRestriction.Normal Then
            Me.OpenAdvancedSearch()
        End If
    End Sub

    ''' <summary>
    ''' A right click looks up the program registered for the entity. It labels the menu item "Ir a
    ''' " plus that program's form caption, stores the program in the item's Tag and shows the
    ''' context menu.
    ''' </summary>
    Protected Overrides Sub OnMouseUp(ByVal [me] As MouseEventArgs)
        MyBase.OnMouseUp([me])

        If [me].Button = Windows.Forms.MouseButtons.Right And Not Me.EntityName Is Nothing Then
            Dim strFormName As String

            strFormName = ExpertisApp.SessionDescriptor.EntityProgram.Item(Me.EntityName)

            ' If no program is registered for the entity, no menu is shown.
            If strFormName Is Nothing Then Exit Sub

            Dim objProg As Program

            objProg = ExpertisApp.SessionDescriptor.UserPrograms.Item(strFormName)

            If Not objProg Is Nothing AndAlso objProg.ProgramID.ToString IsNot Nothing Then

                Me.eleOpenForm.Text = "Ir a " & objProg.FormCaption
                Me.eleOpenForm.Image = ExpertisApp.GetPicture(objProg.Icon, ExpertisApp.DefaultImagePath)
                Me.eleOpenForm.Tag = objProg

                Me.ctmAdvSearch.Show()

            End If
        End If
    End Sub

    ''' <summary>
    ''' The program comes from the Tag set by OnMouseUp.
    ''' </summary>
    Private Sub eleOpenForm_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles eleOpenForm.Click

        If sender.tag Is Nothing = False Then
            Dim objProg As Program
            objProg = DirectCast(sender.tag, Program)

            ' When there is a value, the form opens filtered on SecondaryDataFields equal to
            ' Value. Otherwise it opens unfiltered. DBNull counts as no value.
            If Not Me.Value Is Nothing AndAlso Me.Value IsNot DBNull.Value Then
                Dim objFilter As IFilter

                objFilter = New FilterItem(Me.SecondaryDataFields, FilterOperator.Equal, Value)

                ExpertisApp.OpenForm(objProg.Alias, objFilter, , Nothing)
            Else
                ExpertisApp.OpenForm(objProg, , Nothing)
            End If
        End If

    End Sub

    ''' <summary>
    ''' While the box is disabled, a one-pixel border is drawn in FlatBorderColor. Width - 1 and
    ''' Height - 1 are used because DrawRectangle covers one pixel more than its size. Example: a
    ''' 100x20 box gives Rectangle(0, 0, 99, 19), which spans pixels 0..99 and 0..19.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)

        If Not Me.Enabled Then
            Using objPen As New Pen(FlatBorderColor)
                e.Graphics.DrawRectangle(objPen, New Rectangle(0, 0, Width - 1, Height - 1))
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Decides whether the text needs a lookup. First it compares the bound Text, or the bound
    ''' Value when Text is unbound, with the record's field. If they match, it compares Text with
    ''' the display column of the selected row, and no selected row counts as a difference. Example:
    ''' the record and the row show "AB" and the user types "AC", so a lookup runs. With no
    ''' difference, base OnValidating is not called and Validating handlers do not run.
    ''' </summary>
    Protected Overrides Sub OnValidating(ByVal e As System.ComponentModel.CancelEventArgs)
        If Not mblnValidating Then
            Dim objBinding As Windows.Forms.Binding = MyBase.DataBindings(AdvSearch.BindableProperty)
            Dim objValue As Object

            If objBinding Is Nothing Then
                objBinding = Me.DataBindings("Value")
                objValue = Me.Value
            Else
                objValue = Me.Text
            End If

            If Not objBinding Is Nothing AndAlso objBinding.IsBinding Then
                mblnValidating = [Global].AreDifferents(objValue, objBinding.BindingManagerBase.Current(objBinding.BindingMemberInfo.BindingField))
            End If
        End If

        If Not mblnValidating Then
            Dim objRow As DataRow

            objRow = Me.SelectedRow()

            If objRow Is Nothing Then
                mblnValidating = True
            Else
                mblnValidating = [Global].AreDifferents(Me.Text, objRow.Item(GetDisplayField))
            End If
        End If

        If mblnValidating Then
            ' e.Cancel is passed ByRef, so the search can cancel validation and keep focus in the
            ' box.
            Me.FindValue(Me.Text, GetDisplayField, e.Cancel)

            If e.Cancel Then
                ' On cancel the flag is reset, so the next attempt starts its checks again.
                mblnValidating = False
            Else
                MyBase.OnValidating(e)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validated is raised only after a Validating that ran a lookup and was not cancelled. The
    ''' flag is then reset for the next round.
    ''' </summary>
    Protected Overrides Sub OnValidated(ByVal e As System.EventArgs)
        If mblnValidating Then
            MyBase.OnValidated(e)
            mblnValidating = False
        End If
    End Sub

#End Region

#Region "ASSelectedFields property"

    ''' <summary>
    ''' Pairs of source column and target control. After each selection or lookup, SetSelectedFields
    ''' fills them from row 0.
    ''' </summary>
    Private mASSelectedFields As New ASSelectedFields

    <Category("Expertis")> Public Property ASSelectedFields() As ASSelectedFields
        Get
            Return mASSelectedFields
        End Get
        Set(ByVal Value As ASSelectedFields)
            mASSelectedFields = Value
        End Set
    End Property

    Private Function ShouldSerializeASSelectedFields() As Boolean
        If mASSelectedFields Is Nothing OrElse mASSelectedFields.Count = 0 Then
            Return False
        End If
        Return True
    End Function

    Private Sub ResetASSelectedFields()
        mASSelectedFields.Clear()
    End Sub

#End Region

#Region "PredefinedFilter property"

    ''' <summary>
    ''' Passed to the search in InitAdvancedSearch before every open and every lookup.
    ''' </summary>
    Private mPredefinedFilter As IFilter

    Public Property PredefinedFilter() As IFilter
        Get
            Return mPredefinedFilter
        End Get
        Set(ByVal Value As IFilter)
            mPredefinedFilter = Value
        End Set
    End Property

    Private Function ShouldSerializePredefinedFilter() As Boolean
        Return Not mPredefinedFilter Is Nothing
    End Function

    Private Sub ResetPredefinedFilter()
        mPredefinedFilter = Nothing
    End Sub

#End Region

#Region "OpenAdvancedSearch"

    ''' <summary>
    ''' SelectionChanged is raised both by dialog picks and by FindValue. In the first case the
    ''' sender is the search object; in the second it is this box.
    ''' </summary>
    Public Event SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs)
    Public Event SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs)
    Public Event NotInList(ByVal sender As Object, ByVal e As NotInListEventArgs)
    ''' <summary>
    ''' Se produce cuando se está abriendo la ventana de Búsqueda Avanzada, y se puede cancelar.
    ''' </summary>
    ''' <remarks>
    ''' Si se cancela el evento no se abre la búsqueda avanzada.
    ''' </remarks>
    Public Event OpenningAdvSearch(ByVal sender As Object, ByVal e As CancelEventArgs)

    ''' <summary>
    ''' Provoca el evento OpenningAdvSearch.
    ''' </summary>
    ''' <param name="e"></param>
    ''' <remarks>
    ''' Si se cancela el evento no se abre la búsqueda avanzada.
    ''' </remarks>
    Protected Sub OnOpenningAdvSearch(ByVal e As CancelEventArgs)
        RaiseEvent OpenningAdvSearch(Me, e)
    End Sub

    ''' <summary>
    ''' Copies the entity, view and predefined filter into the search before each use, so property
    ''' changes made since the last use take effect. The entity is assigned only when it is empty or
    ''' differs.
    ''' </summary>
    Private Sub InitAdvancedSearch()
        If Not mobjAdvancedSearch Is Nothing Then
            If String.IsNullOrEmpty(mobjAdvancedSearch.EntityName) OrElse mobjAdvancedSearch.EntityName <> Me.EntityName Then
                mobjAdvancedSearch.EntityName = Me.EntityName
            End If
            mobjAdvancedSearch.ViewName = Me.ViewName
            mobjAdvancedSearch.PredefinedFilter = mPredefinedFilter
        End If
    End Sub

    Sub OpenAdvancedSearch()
        Dim e As New CancelEventArgs

        ' Not binds tighter than And, so the mask is nonzero only when NoRetrieve is not set.
        ' Example: a restriction equal to NoRetrieve gives 0, which is False, and the search stays
        ' closed. A ReadOnly field also blocks opening.
        If (Not Me._Restriction And EntityRestriction.NoRetrieve) AndAlso Me.FieldRestriction <> FieldRestriction.ReadOnly Then
            OnOpenningAdvSearch(e)
            ' A handler of OpenningAdvSearch can cancel the opening.
            If Not e.Cancel Then
                If mobjAdvancedSearch Is Nothing Then
                    mobjAdvancedSearch = New AdvancedSearch
                End If

                InitAdvancedSearch()
                mobjAdvancedSearch.Open()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the linked controls from row 0 of the table, or clears them when there is no row.
    ''' </summary>
    Private Sub SetSelectedFields(ByVal objTable As DataTable)
        If Not mASSelectedFields Is Nothing Then
            Dim objRow As DataRow
            Dim varValue As Object
            Dim strValue As String

            objRow = Nothing
            If Not objTable Is Nothing AndAlso objTable.Rows.Count > 0 Then
                objRow = objTable.Rows(0)
            End If

            For Each objAsf As ASSelectedField In mASSelectedFields

                varValue = Nothing
                strValue = Nothing

                If objRow Is Nothing Then
                    varValue = Nothing
                    strValue = Nothing
                Else
                    ' A null column reads as DBNull. Text targets get Nothing for it, while value
                    ' targets get the DBNull itself.
                    varValue = objRow.Item(objAsf.SelectedField)
                    If objRow.IsNull(objAsf.SelectedField) Then
                        strValue = Nothing
                    Else
                        strValue = varValue.ToString
                    End If
                End If

                ' The match is on the exact type, so a subclass of any listed control is left
                ' untouched.
                If objAsf.Control.GetType Is GetType(UnderLineLabel) Then
                    CType(objAsf.Control, UnderLineLabel).Text = strValue

                ElseIf objAsf.Control.GetType Is GetType(TextBox) Then
                    CType(objAsf.Control, TextBox).Text = strValue

                ElseIf objAsf.Control.GetType Is GetType(NumericTextBox) Then
                    CType(objAsf.Control, NumericTextBox).Value = varValue

                ElseIf objAsf.Control.GetType Is GetType(CalendarBox) Then
                    CType(objAsf.Control, CalendarBox).BindableValue = varValue

                ElseIf objAsf.Control.GetType Is GetType(AdvSearch) Then
                    ' Setting the Text of a nested search box runs that box's own lookup.
                    CType(objAsf.Control, AdvSearch).Text = strValue

                ElseIf objAsf.Control.GetType Is GetType(CheckBox) Then
                    CType(objAsf.Control, CheckBox).BindableValue = varValue

                ElseIf objAsf.Control.GetType Is GetType(RadioButton) Then
                    CType(objAsf.Control, RadioButton).BindableValue = varValue

                ElseIf objAsf.Control.GetType Is GetType(ComboBox) Then
                    CType(objAsf.Control, ComboBox).Value = varValue

                ElseIf objAsf.Control.GetType Is GetType(CounterTextBox) Then
                    CType(objAsf.Control, CounterTextBox).Text = strValue

                End If
            Next

        End If
    End Sub

    Private Sub mobjAdvancedSearch_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles mobjAdvancedSearch.SetPredefinedFilter
        RaiseEvent SetPredefinedFilter(sender, e)
    End Sub

    ''' <summary>
    ''' A Nothing selection is ignored. Otherwise SaveText is False, so Text is replaced by the
    ''' selected row's display column before the linked controls and handlers are updated.
    ''' </summary>
    Private Sub mobjAdvancedSearch_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles mobjAdvancedSearch.SelectionChanged

        If Not e.Selected Is Nothing Then
            SetData(e.Selected, False)

            SetSelectedFields(mtblTable)

            RaiseEvent SelectionChanged(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other forwarded events, this one passes the box itself as sender.
    ''' </summary>
    Private Sub mobjAdvancedSearch_NotInList(ByVal sender As Object, ByVal e As NotInListEventArgs) Handles mobjAdvancedSearch.NotInList
        RaiseEvent NotInList(Me, e)
    End Sub

#End Region

    Public Sub FindValue(ByVal varValueToFind As Object, ByVal strFindField As String, Optional ByRef Cancel As Boolean = False, Optional ByVal ByText As Boolean = True)
        ' Nothing, or a value equal to an empty string, does not query the search. It clears Value, Text
        ' and every linked control.
        If varValueToFind IsNot Nothing AndAlso [Global].AreDifferents(varValueToFind, String.Empty) Then
            If mobjAdvancedSearch Is Nothing Then
                mobjAdvancedSearch = New AdvancedSearch
            End If

            InitAdvancedSearch()

            ' The handler is detached during the lookup so that a SelectionChanged raised by the
            ' search does not run SetData a second time. It is attached again after this box
            ' raises its own event.
            RemoveHandler mobjAdvancedSearch.SelectionChanged, AddressOf mobjAdvancedSearch_SelectionChanged

            Dim objTable As DataTable

            ' The last argument tells the search whether Text is bound on this box.
            objTable = mobjAdvancedSearch.FindValue(varValueToFind, strFindField, Cancel, (Me.DataBindings(AdvSearch.BindableProperty) IsNot Nothing))
            ' ByText becomes SaveText. Lookups by text keep the typed text, while lookups by Value
            ' replace Text with the display column.
            SetData(objTable, ByText)
            SetSelectedFields(mtblTable)

            RaiseEvent SelectionChanged(Me, New AdvSearchSelectionChangedEventArgs(objTable))

            AddHandler mobjAdvancedSearch.SelectionChanged, AddressOf mobjAdvancedSearch_SelectionChanged

        Else
            ' SetData(Nothing) clears Value when a value field exists, clears Text and raises
            ' Reset. No SelectionChanged is raised on this path.
            SetData(Nothing, False)
            SetSelectedFields(mtblTable)
        End If

    End Sub

    ''' <summary>
    ''' Returns row 0 unless that row is in the Added state, and returns Nothing when there is no
    ''' table or no rows. OnValidating treats Nothing as a reason to search.
    ''' </summary>
    Function SelectedRow() As DataRow

        Dim objRow As DataRow

        If Not mtblTable Is Nothing AndAlso mtblTable.Rows.Count > 0 Then
            objRow = mtblTable.Rows(0)
            If objRow.RowState <> DataRowState.Added Then
                Return objRow
            End If
        End If

    End Function

#Region "DisplayField property"

    ''' <summary>
    ''' The column shown in Text. When it is empty, the value field is used instead.
    ''' </summary>
    Private mDisplayField As String

    <Category("Expertis")> Public Property DisplayField() As String
        Get
            Return mDisplayField
        End Get
        Set(ByVal Value As String)
            mDisplayField = Value
        End Set
    End Property

    Private Function ShouldSerializeDisplayField() As Boolean
        Return Len(mDisplayField)
    End Function

    Private Sub ResetDisplayField()
        mDisplayField = Nothing
    End Sub

#End Region

#Region "Value property"

    ''' <summary>
    ''' Written by SetData from row 0's value column, or directly by the Value setter before its
    ''' lookup.
    ''' </summary>
    Private mValue As Object

    <Browsable(False), Bindable(True), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property Value() As Object
        Get
            Return mValue
        End Get
        Set(ByVal Value As Object)
            ' An equal value does nothing, which stops the lookup's SetData from re-entering this
            ' setter.
            If [Global].AreDifferents(mValue, Value) Then

                mValue = Value

                Dim objBinding As Windows.Forms.Binding = MyBase.DataBindings("Value")

                ' Unbound: the value is searched in the value field, and ByText False lets the
                ' found row's display column replace Text.
                If objBinding Is Nothing Then
                    FindValue(mValue, GetValueField, False, False)
                ElseIf objBinding.IsBinding Then
                    ' Bound: the lookup and commit run only when the value differs from the
                    ' record's field. Example: the record holds 10 and Value is set to 12, so the
                    ' row for 12 is searched, 12 is written to the record and the edit is ended.
                    If [Global].AreDifferents(mValue, objBinding.BindingManagerBase.Current(objBinding.BindingMemberInfo.BindingField)) Then
                        FindValue(mValue, GetValueField, False, False)
                        ' .NET's EndCurrentEdit takes the control's new value into the record; Mono's does not.
                        objBinding.WriteValue()
                        objBinding.BindingManagerBase.EndCurrentEdit()
                    End If
                Else
                    FindValue(mValue, GetValueField, False, False)
                End If

            End If
        End Set
    End Property

    ''' <summary>
    ''' Example: with DisplayField empty and SecondaryDataFields "A;B", the display field is "A".
    ''' </summary>
    Private Function GetDisplayField() As String
        If Len(mDisplayField) Then
            Return mDisplayField
        End If

        Return GetValueField()
    End Function

    ''' <summary>
    ''' Falls through to Nothing when SecondaryDataFields is empty. Callers test the result with
    ''' Len.
    ''' </summary>
    Private Function GetValueField() As String
        If Not mNeededData.SecondaryDataFields Is Nothing AndAlso mNeededData.SecondaryDataFields.Length > 0 Then
            Return mNeededData.SecondaryDataFields(0)
        End If
    End Function

#End Region

    ''' <summary>
    ''' F4 opens the search and is still passed to the base. Enter is replaced by Tab, so focus
    ''' moves on as with Tab and validation runs.
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = System.Windows.Forms.Keys.F4 Then
            Me.OpenAdvancedSearch()
        ElseIf keyData = System.Windows.Forms.Keys.Enter Then
            keyData = Keys.Tab
        End If

        Return MyBase.ProcessDialogKey(keyData)
    End Function

    Public Event Change(ByVal sender As Object, ByVal e As System.EventArgs) Implements Global.Cyrinex.Expertis.Engine.UI.IChangeSender.Change
    ''' <summary>
    ''' False until a binding is added. Format clears it and BindingComplete sets it again, so text
    ''' written by the binding between those two events does not raise Change.
    ''' </summary>
    Private canRaiseChange As Boolean = False

    Protected Overrides Sub OnTextChanged(ByVal e As System.EventArgs)
        MyBase.OnTextChanged(e)

        ' Change is raised only for text changes while the box is enabled and editable.
        If canRaiseChange AndAlso Enabled AndAlso Me.ReadOnly = False Then
            RaiseEvent Change(Me, System.EventArgs.Empty)
        End If
    End Sub

    ''' <summary>
    ''' The handler is removed before it is added, so repeated binding-context changes leave a
    ''' single subscription.
    ''' </summary>
    Protected Overrides Sub OnBindingContextChanged(ByVal e As System.EventArgs)
        MyBase.OnBindingContextChanged(e)
        RemoveHandler Me.DataBindings.CollectionChanged, AddressOf Me.DataBindings_CollectionChanged
        AddHandler Me.DataBindings.CollectionChanged, AddressOf Me.DataBindings_CollectionChanged
    End Sub


    ''' <summary>
    ''' Added bindings gain the Format and BindingComplete handlers that gate Change, and removed
    ''' bindings lose them. The first added binding turns Change on.
    ''' </summary>
    Sub DataBindings_CollectionChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        Dim bndg As Windows.Forms.Binding = TryCast(e.Element, Windows.Forms.Binding)
        If Not bndg Is Nothing Then
            If e.Action = System.ComponentModel.CollectionChangeAction.Add Then
                AddHandler bndg.Format, AddressOf bndg_Format
                AddHandler bndg.BindingComplete, AddressOf bndg_BindingComplete
                canRaiseChange = True

            ElseIf e.Action = System.ComponentModel.CollectionChangeAction.Remove Then
                RemoveHandler bndg.Format, AddressOf bndg_Format
                RemoveHandler bndg.BindingComplete, AddressOf bndg_BindingComplete
            End If

        End If
    End Sub

    Sub bndg_BindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.BindingCompleteEventArgs)
        canRaiseChange = True
    End Sub


    Sub bndg_Format(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs)
        canRaiseChange = False
    End Sub

    ''' <summary>
    ''' Set on KeyDown when the numeric keypad's decimal key is pressed in an editable box. It is
    ''' read and cleared by the next OnKeyPress.
    ''' </summary>
    Dim mKeyDecimal As Boolean
    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        MyBase.OnKeyDown(e)
        mKeyDecimal = e.KeyCode = Keys.Decimal AndAlso Not Me.ReadOnly
    End Sub

    Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If mKeyDecimal Then
            mKeyDecimal = False
            Dim objNewEventArgs As KeyPressEventArgs
            ' The keypad key is turned into the current culture's decimal separator, so a culture
            ' using "," types ",". Only the separator's first character is kept.
            objNewEventArgs = New KeyPressEventArgs(CType(System.Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator, Char))
            MyBase.OnKeyPress(objNewEventArgs)
            ' If no KeyPress handler consumed the new character, it is written over the selection.
            ' The original key is then marked handled so that its own character is not inserted as
            ' well.
            If Not objNewEventArgs.Handled Then
                MyBase.SelectedText = objNewEventArgs.KeyChar
            End If
            e.Handled = True
        Else
            MyBase.OnKeyPress(e)
        End If
    End Sub

End Class
