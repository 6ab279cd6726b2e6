' Describes advanced-search columns and keeps them in a typed list. Each column ties a key to an
' entity, an optional view, a join field, the columns to bring back and a filter. Every
' AdvSearchColumn constructor ends in one of the two constructors that assign fields directly, and
' the overloads without a join field use the key as that field. The AdvSearchColumns.Add overloads
' take the entity name before the key, build a column and append it, and columns are then found by
' key or by position. Option Compare Text makes key lookups case-insensitive.
Option Compare Text
Option Explicit On

Public Class AdvSearchColumn
    Private mKey As String
    Private mEntityName As String
    Private mViewName As String
    Private mSelectedField As String
    'La utilización por defecto del SelectedColumns transforma los SelectedFields en
    'SelectedColums con el mismo nombre. La columna SelectedField representa la
    'columna por la que se hace join con la otra entidad
    Private mASSelectedColumns As ASSelectedColumns
    ''' <summary>
    ''' Constructors that take no filter leave this Nothing until the Filter property is first read.
    ''' </summary>
    Private mFilter As Filter

    Public Sub New()
        ' Typing Nothing as String steers the call to the overload taking ASSelectedColumns and a
        ' view name, which uses the empty key as the join field; an untyped Nothing could also
        ' match the overloads taking a Filter.
        Me.New(String.Empty, String.Empty, New ASSelectedColumns(), DirectCast(Nothing, String))
    End Sub

    Public Sub New(ByVal key As String, ByVal entityName As String)
        Me.New(key, entityName, New ASSelectedColumns(), DirectCast(Nothing, String))
    End Sub

    Public Sub New(ByVal key As String, ByVal entityName As String, ByVal selectedField As String)
        Me.New(key, entityName, selectedField, New ASSelectedColumns())
    End Sub

    Public Sub New(ByVal key As String, ByVal entityName As String, ByVal filter As Cyrinex.Expertis.Engine.Filter)
        ' The key doubles as the join field, and the typed Nothing for the view selects the
        ' six-argument constructor, which stores the filter.
        Me.New(key, entityName, key, New ASSelectedColumns(), filter, DirectCast(Nothing, String))
    End Sub

    Public Sub New(ByVal key As String, ByVal entityName As String, ByVal filter As Cyrinex.Expertis.Engine.Filter, ByVal viewName As String)
        Me.New(key, entityName, key, New ASSelectedColumns(), filter, viewName)
    End Sub

    Public Sub New(ByVal key As String, ByVal entityName As String, ByVal selectedField As String, ByVal viewName As String)
        Me.New(key, entityName, selectedField, New ASSelectedColumns(), viewName)
    End Sub

    Public Sub New(ByVal key As String, ByVal entityName As String, ByVal selectedFields As String(), Optional ByVal viewName As String = Nothing)
        Me.New(key, entityName, key, selectedFields, viewName)
    End Sub

    Public Sub New(ByVal key As String, ByVal entityName As String, ByVal selectedField As String, ByVal selectedFields As String(), Optional ByVal viewName As String = Nothing)
        ' This chain ends in the five-argument field setter with an empty ASSelectedColumns, which
        ' the next line replaces anyway.
        Me.New(key, entityName, selectedField, viewName)
        Me.mASSelectedColumns = New ASSelectedColumns
        ' Each name becomes a column whose two names are equal, so {"A","B"} gives the columns A/A
        ' and B/B; a Nothing array leaves the list empty.
        If Not selectedFields Is Nothing Then
            Dim field As String
            For Each field In selectedFields
                Me.mASSelectedColumns.Add(New ASSelectedColumn(field, field))
            Next
        End If
    End Sub

    Public Sub New(ByVal key As String, ByVal entityName As String, ByVal selectedField As String, ByVal filter As Filter, Optional ByVal viewName As String = Nothing)
        Me.New(key, entityName, selectedField, New ASSelectedColumns(), filter, viewName)
    End Sub

    Public Sub New(ByVal key As String, ByVal entityName As String, ByVal selectedColumns As ASSelectedColumns, Optional ByVal viewName As String = Nothing)
        Me.New(key, entityName, key, selectedColumns, viewName)
    End Sub

    ''' <summary>
    ''' This constructor and the one taking a Filter are the only ones that assign fields. This one
    ''' never sets mFilter.
    ''' </summary>
    Public Sub New(ByVal key As String, ByVal entityName As String, ByVal selectedField As String, ByVal selectedColumns As ASSelectedColumns, ByVal viewName As String)
        Me.mKey = key
        Me.mEntityName = entityName
        Me.mSelectedField = selectedField
        Me.mASSelectedColumns = selectedColumns
        Me.mViewName = viewName
    End Sub

    ''' <summary>
    ''' Returns a Nothing typed as String, so the call below resolves to the constructor taking a
    ''' view name rather than the one taking a Filter.
    ''' </summary>
    Private Shared Function nothingAsString() As String
        Return Nothing
    End Function

    Public Sub New(ByVal key As String, ByVal entityName As String, ByVal selectedField As String, ByVal selectedColumns As ASSelectedColumns)
        Me.New(key, entityName, selectedField, selectedColumns, AdvSearchColumn.nothingAsString())
    End Sub

    Public Sub New(ByVal key As String, ByVal entityName As String, ByVal selectedField As String, ByVal selectedColumns As ASSelectedColumns, ByVal filter As Filter, Optional ByVal ViewName As String = Nothing)
        Me.mKey = key
        Me.mEntityName = entityName
        Me.mSelectedField = selectedField
        Me.mASSelectedColumns = selectedColumns
        Me.mFilter = filter
        Me.mViewName = ViewName
    End Sub

    Public Property Key() As String
        Get
            Return Me.mKey
        End Get
        Set(ByVal Value As String)
            Me.mKey = Value
        End Set
    End Property

    Public Property EntityName() As String
        Get
            Return Me.mEntityName
        End Get
        Set(ByVal Value As String)
            Me.mEntityName = Value
        End Set
    End Property

    Public Property ViewName() As String
        Get
            Return Me.mViewName
        End Get
        Set(ByVal Value As String)
            Me.mViewName = Value
        End Set
    End Property

    Public Property SelectedField() As String
        Get
            Return Me.mSelectedField
        End Get
        Set(ByVal Value As String)
            Me.mSelectedField = Value
        End Set
    End Property

    <System.ComponentModel.Browsable(False)> _
    Public Property Filter() As Filter
        Get
            ' An empty Filter is created on first read and kept for later reads, so this getter
            ' never returns Nothing. Browsable(False) keeps the property out of the property grid.
            If Me.mFilter Is Nothing Then Me.mFilter = New Filter
            Return Me.mFilter
        End Get
        Set(ByVal Value As Filter)
            Me.mFilter = Value
        End Set
    End Property

    Public Property SelectedColumns() As ASSelectedColumns
        Get
            ' Returned as is, so it is Nothing if a caller passed Nothing, and changes made
            ' through it affect this column.
            Return Me.mASSelectedColumns
        End Get
        Set(ByVal Value As ASSelectedColumns)
            Me.mASSelectedColumns = Value
        End Set
    End Property

End Class

''' <summary>
''' When the designer generates form code, it serializes this collection through the
''' CodeDomSerializer type named in the string.
''' </summary>
<System.ComponentModel.Design.Serialization.DesignerSerializer("Cyrinex.Expertis.Engine.UI.Design.AdvSearchColumnsSerializer, Expertis.Engine.UI.Design", GetType(System.ComponentModel.Design.Serialization.CodeDomSerializer))> _
Public Class AdvSearchColumns
    Inherits System.Collections.CollectionBase

    Public Default Property Item(ByVal key As String) As AdvSearchColumn
        Get
            Dim column As AdvSearchColumn
            ' A linear scan returns the first column whose key matches. With no match the getter
            ' falls through and returns Nothing. Add does not check for duplicate keys, so a later
            ' column with the same key is never reached here.
            For Each column In Me.List
                If column.Key = key Then
                    Return column
                End If
            Next
        End Get
        Set(ByVal Value As AdvSearchColumn)
            ' index counts positions by hand because For Each gives none. It is raised only after
            ' a mismatch, so it equals the matched position. With no match nothing is stored, so
            ' this setter never adds a column.
            Dim index As Integer
            Dim column As AdvSearchColumn
            For Each column In Me.List
                If column.Key = key Then
                    Me.List(index) = Value
                    Exit For
                End If
                index = index + 1
            Next
        End Set
    End Property

    Public Default Property Item(ByVal index As Integer) As AdvSearchColumn
        Get
            ' An index outside the list makes CollectionBase throw ArgumentOutOfRangeException.
            Return CType(List(index), AdvSearchColumn)
        End Get
        Set(ByVal Value As AdvSearchColumn)
            List(index) = Value
        End Set
    End Property

    Public Function Add(ByVal value As AdvSearchColumn) As Integer
        Return (List.Add(value))
    End Function

    ''' <summary>
    ''' entityName comes before key here, the reverse of the constructors. A Nothing selectedField
    ''' falls back to key, so Add("Orders","OrderID") joins on OrderID. The filter and view may stay
    ''' Nothing.
    ''' </summary>
    Public Function Add(ByVal entityName As String, ByVal key As String, Optional ByVal selectedField As String = Nothing, Optional ByVal filter As Filter = Nothing) As Integer
        If selectedField Is Nothing Then selectedField = key

        Return (Add(New AdvSearchColumn(key, entityName, selectedField, filter)))
    End Function

    Public Function Add(ByVal entityName As String, ByVal key As String, ByVal selectedField As String, ByVal selectedColumns As ASSelectedColumns) As Integer
        Return (Add(New AdvSearchColumn(key, entityName, selectedField, selectedColumns)))
    End Function

    ''' <summary>
    ''' The key also becomes the join field, and each string becomes a column with both names equal.
    ''' </summary>
    Public Function Add(ByVal entityName As String, ByVal key As String, ByVal selectedColumns As String()) As Integer
        Return (Add(New AdvSearchColumn(key, entityName, selectedColumns)))
    End Function

    Public Function Add(ByVal entityName As String, ByVal key As String, ByVal selectedField As String, ByVal selectedColumns As String()) As Integer
        Return (Add(New AdvSearchColumn(key, entityName, selectedField, selectedColumns)))
    End Function

    ''' <summary>
    ''' Goes to the constructor that stores the filter, with no view name.
    ''' </summary>
    Public Function Add(ByVal entityName As String, ByVal key As String, ByVal selectedField As String, ByVal selectedColumns As ASSelectedColumns, ByVal filter As Filter) As Integer
        Return (Add(New AdvSearchColumn(key, entityName, selectedField, selectedColumns, filter)))
    End Function

    Public Function IndexOf(ByVal value As AdvSearchColumn) As Integer
        Return (List.IndexOf(value))
    End Function

    Public Sub Insert(ByVal index As Integer, ByVal value As AdvSearchColumn)
        List.Insert(index, value)
    End Sub

    Public Sub Remove(ByVal value As AdvSearchColumn)
        List.Remove(value)
    End Sub

    Public Function Contains(ByVal value As AdvSearchColumn) As Boolean

        Return (List.Contains(value))

    End Function

    Public Sub New()
    End Sub

    ''' <summary>
    ''' items must not be Nothing, because For Each over it would throw. Each element goes through
    ''' Add in array order.
    ''' </summary>
    Public Sub New(ByVal items As AdvSearchColumn())
        Dim item As AdvSearchColumn
        For Each item In items
            Me.Add(item)
        Next
    End Sub
End Class
