' Holds the data behind an advanced search control: filter items built from search field
' definitions, each owning a list of OR conditions tied to their editing controls, result columns,
' panel placement settings, and the event delegates and argument types the control exposes. A
' DynamicFilterItem built from an AdvancedSearchField picks a default operator and seeds one OR
' condition, and DynamicFilterORItems stamps every condition added through it with a
' back-reference to its owner. Conditions pull their values out of their controls through
' SaveValues or CopyValues. Control and back-reference members carry XmlIgnore, so XML
' serialization keeps field, caption, operator and value text but none of the UI objects.
Imports Cyrinex.Expertis.Engine

Partial Public Class AdvancedSearchCtr
    Inherits UserControl

    Public Class DynamicFilterItem

        ''' <summary>
        ''' Copies column name, caption and order from the field definition and maps the .NET type
        ''' named by DataTypeName to a FilterType; Type.GetType returns Nothing for a name it cannot
        ''' resolve. It then seeds exactly one OR condition: an Undefined operator becomes
        ''' greater-than-or-equal for dates and equality for any other type, while a defined
        ''' operator is used as given.
        ''' </summary>
        Public Sub New(ByVal oAsf As AdvancedSearchField)
            Me.New()
            Me.mField = oAsf.ColumnName
            Me.mCaption = oAsf.FieldCaption
            Me.mOrder = oAsf.FilterOrder
            Me.mFieldType = Filter.SystemTypeToFilterType(Type.GetType(oAsf.DataTypeName))
            Dim oDynamicFilterOrItem As New DynamicFilterORItem
            If oAsf.FilterOperator = FilterOperator.Undefined Then
                If Me.FieldType = FilterType.Date Then
                    oDynamicFilterOrItem.Operator = FilterOperator.GreatherThanOrEqual
                Else
                    oDynamicFilterOrItem.Operator = FilterOperator.Equality
                End If
            Else
                oDynamicFilterOrItem.Operator = oAsf.FilterOperator
            End If
            ' Goes through the collection's own Add overload, so the new condition's
            ' DynamicFilterItem points back to this item.
            Me.mDynamicFilterOrItems.Add(oDynamicFilterOrItem)
        End Sub
        Public Sub New()
        End Sub

        ''' <summary>
        ''' The initializer passes Me so every condition added later learns its owner; a collection
        ''' assigned through the setter keeps whatever owner it was constructed with.
        ''' </summary>
        Private mDynamicFilterOrItems As New DynamicFilterORItems(Me)
        Private mFieldType As FilterType
        Private mCaption As String
        Private mField As String
        Private mOrder As Integer
        ''' <summary>
        ''' Friend and XmlIgnore, so the label never becomes part of the serialized filter.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnore()> Friend Label As Label

        Public Property Field() As String
            Get
                Return Me.mField
            End Get
            Set(ByVal value As String)
                Me.mField = value
            End Set
        End Property

        Public Property FieldType() As FilterType
            Get
                Return Me.mFieldType
            End Get
            Set(ByVal value As FilterType)
                Me.mFieldType = value
            End Set
        End Property

        Public Property Caption() As String
            Get
                Return Me.mCaption
            End Get
            Set(ByVal value As String)
                Me.mCaption = value
            End Set
        End Property

        Public Property Order() As Integer
            Get
                Return mOrder
            End Get
            Set(ByVal value As Integer)
                Me.mOrder = value
            End Set
        End Property

        Public Property DynamicFilterORItems() As DynamicFilterORItems
            Get
                Return Me.mDynamicFilterOrItems
            End Get
            Set(ByVal Value As DynamicFilterORItems)
                Me.mDynamicFilterOrItems = Value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Only this Add overload sets the owner; Insert, AddRange or Add called through a List(Of
    ''' DynamicFilterORItem) reference bypass it and leave DynamicFilterItem unset.
    ''' </summary>
    Public Class DynamicFilterORItems
        Inherits Generic.List(Of DynamicFilterORItem)

        Friend Sub New(ByVal DynamicFilterItem As DynamicFilterItem)
            Me.mDynamicFilterItem = DynamicFilterItem
        End Sub

        Private mDynamicFilterItem As DynamicFilterItem

        Public Overloads Sub Add(ByVal item As DynamicFilterORItem)
            item.DynamicFilterItem = Me.mDynamicFilterItem
            MyBase.Add(item)
        End Sub
    End Class

    Public Class DynamicFilterORItem
        ''' <summary>
        ''' Holds a FilterOperator value as a plain integer, as assigned in the DynamicFilterItem
        ''' constructor.
        ''' </summary>
        Public [Operator] As Int32
        Public Value1 As String
        Public Value2 As String
        Public Value3 As DateRange.DynamicDateRange
        <System.Xml.Serialization.XmlIgnore()> Public DynamicFilterItem As DynamicFilterItem
        Private mFirstControl As Control
        Private mSecondControl As Control

        <Xml.Serialization.XmlIgnoreAttribute()> Public DescControl As UnderLineLabel
        <Xml.Serialization.XmlIgnoreAttribute()> Public CtrOperator As ComboBox


        <Xml.Serialization.XmlIgnoreAttribute()> Public Property FirstControl() As Control
            Get
                Return Me.mFirstControl
            End Get
            Set(ByVal value As Control)
                Me.mFirstControl = value
            End Set
        End Property

        <Xml.Serialization.XmlIgnoreAttribute()> Public Property SecondControl() As Control
            Get
                Return Me.mSecondControl
            End Get
            Set(ByVal Value As Control)
                Me.mSecondControl = Value
            End Set
        End Property

        ''' <summary>
        ''' Copies the bound controls' current contents into this same item, refreshing its
        ''' serializable values.
        ''' </summary>
        Friend Sub SaveValues()
            Me.CopyValues(Me)
        End Sub

        ''' <summary>
        ''' Clears all three values first, so a value from an earlier operator never survives. When
        ''' the operator combo holds CurrentWeek, the first control is cast to DateRange and its
        ''' value goes to Value3; otherwise the first control's text goes to Value1. For example, an
        ''' Equality condition whose first control shows "42" and which has no second control ends
        ''' with Value1 "42" and Value2 and Value3 Nothing.
        ''' </summary>
        Public Sub CopyValues(ByVal destinationItem As DynamicFilterORItem)
            destinationItem.Value1 = Nothing
            destinationItem.Value2 = Nothing
            destinationItem.Value3 = Nothing
            If Me.mFirstControl IsNot Nothing Then

                ' Requires CtrOperator to be set whenever a first control exists, and the first
                ' control to be a DateRange under CurrentWeek, or the conversion throws.
                If CType(Me.CtrOperator.Value, Int32) = Cyrinex.Expertis.Engine.FilterOperator.CurrentWeek Then
                    destinationItem.Value3 = CType(mFirstControl, DateRange).value
                Else
                    destinationItem.Value1 = Me.mFirstControl.Text
                End If
            End If
            ' The second control, when present, always fills Value2, whatever the operator.
            If Me.mSecondControl IsNot Nothing Then destinationItem.Value2 = Me.mSecondControl.Text
        End Sub

    End Class

    ''' <summary>
    ''' Typed wrapper over CollectionBase, reachable by position or by field name.
    ''' </summary>
    Public Class DynamicResultItems
        Inherits CollectionBase

        Public Sub New()
            MyBase.New()
        End Sub

        Default Public Property Item(ByVal index As Integer) As DynamicResultItem
            Get
                Return CType(Me.List(index), DynamicResultItem)
            End Get
            Set(ByVal Value As DynamicResultItem)
                Me.List(index) = Value
            End Set
        End Property

        ''' <summary>
        ''' Linear search that returns the first item whose Field matches exactly, or Nothing when
        ''' none does.
        ''' </summary>
        Default Public Property Item(ByVal field As String) As DynamicResultItem
            Get
                For Each it As DynamicResultItem In Me
                    If it.Field = field Then Return it
                Next
                Return Nothing
            End Get
            Set(ByVal Value As DynamicResultItem)
                Dim i As Integer
                For i = 0 To Me.Count - 1
                    If CType(Me.List(i), DynamicResultItem).Field = field Then
                        Me.List(i) = Value
                        Exit For
                    End If
                Next
            End Set
        End Property

        ''' <summary>
        ''' Order is set to Count + 1 before appending, so items get 1-based orders in the sequence
        ''' they are added: the third item added gets 3.
        ''' </summary>
        Public Function Add(ByVal value As DynamicResultItem) As Integer
            value.Order = Me.Count + 1
            Return Me.List.Add(value)
        End Function

        Public Function IndexOf(ByVal value As DynamicResultItem) As Integer
            Return Me.List.IndexOf(value)
        End Function

        ''' <summary>
        ''' Insert and Remove do not renumber, so after either, Order values can differ from
        ''' positions in the list.
        ''' </summary>
        Public Sub Insert(ByVal index As Integer, ByVal value As DynamicResultItem)
            Me.List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As DynamicResultItem)
            ' A Nothing argument is ignored instead of being passed to the list.
            If Not (value Is Nothing) Then Me.List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As DynamicResultItem) As Boolean
            Return Me.List.Contains(value)
        End Function

    End Class

    Public Class DynamicResultItem
        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal Field As String, ByVal Caption As String, ByVal DataTypeName As String)
            Me.New()
            Me.Field = Field
            Me.Caption = Caption
            Me.DataTypeName = DataTypeName
        End Sub

        Private mField As String
        Private mCaption As String
        Private mDataTypeName As String
        Private mOrder As Integer

        Public Property Field() As String
            Get
                Return Me.mField
            End Get
            Set(ByVal value As String)
                Me.mField = value
            End Set
        End Property

        Public Property Caption() As String
            Get
                Return Me.mCaption
            End Get
            Set(ByVal value As String)
                Me.mCaption = value
            End Set
        End Property

        Public Property DataTypeName() As String
            Get
                Return Me.mDataTypeName
            End Get
            Set(ByVal Value As String)
                Me.mDataTypeName = Value
            End Set
        End Property

        Public Property Order() As Integer
            Get
                Return mOrder
            End Get
            Set(ByVal value As Integer)
                Me.mOrder = value
            End Set
        End Property
    End Class

    Public Class AdvancedSearchPosition

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Fills floating and form defaults of 600x500 at (30,30) and 400x400; DockSize and
        ''' FormLocation stay at their empty defaults.
        ''' </summary>
        Public Sub New(ByVal DockState As Janus.Windows.UI.Dock.PanelDockState)
            Me.New()
            Me.FloatingSize = New Size(600, 500)
            Me.FloatingLocation = New Point(30, 30)
            Me.FormSize = New Size(400, 400)
            Me.DockState = DockState
        End Sub

        Public Property DockSize() As Size
        Public Property FloatingSize() As Size
        Public Property FloatingLocation() As Point
        Public Property FormSize() As Size
        Public Property FormLocation() As Point
        Public Property DockState() As Janus.Windows.UI.Dock.PanelDockState
    End Class

    ''' <summary>
    ''' The ByRef parameter on the first five delegates lets a handler replace the arguments object
    ''' itself, not just change its members.
    ''' </summary>
    Public Delegate Sub ClosingNewAdvSearchEventHandler(ByVal sender As Object, ByRef e As AdvSearchCreateEventArgs)
    Public Delegate Sub CreatingNewAdvSearchEventHandler(ByVal sender As Object, ByRef e As AdvSearchCreateEventArgs)
    Public Delegate Sub CreatingNewControlEventHandler(ByVal sender As Object, ByRef e As ControlCreateEventArgs)
    Public Delegate Sub CurrentFilterChangedEventHandler(ByVal Sender As Object, ByRef e As CurrentFilterChangeEventArgs)
    Public Delegate Sub FilterComposingEventHandler(ByVal sender As Object, ByRef e As FilterExecutingEventArgs)
    Public Delegate Sub NotInListEventHandler(ByVal sender As Object, ByVal e As NotInListEventArgs)
    Public Delegate Sub SelectionChangedEventHandler(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs)
    Public Delegate Sub SetPredefinedFilterEventHandler(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs)

End Class

''' <summary>
''' Unlike the other argument types it does not inherit EventArgs; Filter is writable, so a handler
''' can swap the filter object the raiser reads back.
''' </summary>
Public Class FilterExecutingEventArgs

    Public Sub New(ByVal filter As IFilter)
        Me.Filter = filter
    End Sub

    Private mFilter As IFilter
    Public Property Filter() As IFilter
        Get
            Return mFilter
        End Get
        Set(ByVal value As IFilter)
            mFilter = value
        End Set
    End Property

End Class

''' <summary>
''' Public fields with no constructor, so the raiser fills Type and Field after creating the
''' arguments.
''' </summary>
Public Class ControlCreateEventArgs
    Inherits EventArgs
    Public Type As Type
    Public Field As String
End Class
Public Class CurrentFilterChangeEventArgs
    Inherits EventArgs
    Public Sub New(ByVal dynamicFilterName As String)
        Name = dynamicFilterName
    End Sub
    Public Name As String
End Class
Public Class AdvSearchCreateEventArgs
    Inherits EventArgs

    ''' <summary>
    ''' No constructor sets these fields, so both start as Nothing until assigned through their
    ''' properties.
    ''' </summary>
    Private mDynamicSearch As AdvancedSearchCtr
    Private mDescriptionField As String

    ''' <summary>
    ''' retorna o modifica la dynamicsearch de la que salta el evento
    ''' </summary>
    Public Property CreatedDynamicSearch() As AdvancedSearchCtr
        Get
            Return Me.mDynamicSearch
        End Get
        Set(ByVal value As AdvancedSearchCtr)
            Me.mDynamicSearch = value
        End Set
    End Property

    ''' <summary>
    ''' retorna o modifica el campo descripcion creado automaticamente en la dynamicsearch
    ''' </summary>
    Public Property DescriptionField() As String
        Get
            Return Me.mDescriptionField
        End Get
        Set(ByVal value As String)
            Me.mDescriptionField = value
        End Set
    End Property
End Class
