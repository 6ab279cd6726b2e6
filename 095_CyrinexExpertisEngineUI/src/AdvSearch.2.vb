' Defines the argument objects passed to advanced-search event handlers, plus a typed list that
' pairs selected column names with grid column names. The filter and selection argument classes
' each carry a Key string alongside their payload. The filter arguments also carry a
' ForcePredefinedFilter flag, which starts False. ASSelectedColumns is a CollectionBase list of
' ASSelectedColumn pairs.
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports Cyrinex.Expertis.Engine.Enumeraciones
Imports System.Data.SqlTypes
Imports Cyrinex.Expertis.Engine.BE
Public Class AdvSearchNotInListEventArgs
    Inherits NotInListEventArgs
    Private mKey As String
    ''' <summary>
    ''' Shadows hides the base class's Key, so code holding this object through a NotInListEventArgs
    ''' reference reads the base member, not mKey.
    ''' </summary>
    Public Shadows Property Key() As String
        Get
            Return mKey
        End Get
        Set(ByVal value As String)
            mKey = value
        End Set
    End Property
    ''' <summary>
    ''' Leaves the inherited Value at whatever the base class gives it by default.
    ''' </summary>
    Public Sub New(ByVal key As String)
        Me.mKey = key
    End Sub

    Public Sub New(ByVal key As String, ByVal value As Object)
        Me.mKey = key
        ' Value is the inherited property; only Key is stored in this class.
        Me.Value = value
    End Sub
End Class

Public Class GridAdvSearchFilterEventArgs
    Inherits EventArgs
    Private mFilter As Filter
    Private mKey As String
    Private mForcePredefinedFilter As Boolean
    Public Property Filter() As Filter
        Get
            Return mFilter
        End Get
        Set(ByVal value As Filter)
            mFilter = value
        End Set
    End Property
    Public Property Key() As String
        Get
            Return mKey
        End Get
        Set(ByVal value As String)
            mKey = value
        End Set
    End Property
    Public Property ForcePredefinedFilter() As Boolean
        Get
            Return mForcePredefinedFilter
        End Get
        Set(ByVal value As Boolean)
            mForcePredefinedFilter = value
        End Set
    End Property

    ''' <summary>
    ''' Starts with an empty Filter so handlers can add to it without a null check.
    ''' </summary>
    Public Sub New(ByVal key As String)
        mKey = key
        mFilter = New Filter
    End Sub
    ''' <summary>
    ''' Uses the given Filter as is, so a Nothing argument leaves Filter as Nothing.
    ''' </summary>
    Public Sub New(ByVal filter As Filter, ByVal Key As String)
        mFilter = filter
        mKey = Key
    End Sub
End Class

Public Class GridAdvSearchSelectionChangedEventArgs
    Inherits EventArgs
    Private mSelected As DataTable
    Private mKey As String
    Public Property Selected() As DataTable
        Get
            Return mSelected
        End Get
        Set(ByVal value As DataTable)
            mSelected = value
        End Set
    End Property
    Public Property Key() As String
        Get
            Return mKey
        End Get
        Set(ByVal value As String)
            mKey = value
        End Set
    End Property
    ''' <summary>
    ''' Selected is stored by reference, so changes the handler makes to the table are visible to
    ''' the code that raised the event.
    ''' </summary>
    Public Sub New(ByVal selected As DataTable, ByVal key As String)
        mSelected = selected
        mKey = key
    End Sub
End Class

Public Class ASSelectedColumn

    Private mSelectedColumn As String
    Private mGridColumn As String
    Public Sub New()
        ' Both names default to empty strings, never Nothing.
        Me.New(String.Empty, String.Empty)
    End Sub
    Public Sub New(ByVal selectedColumn As String, ByVal gridColumn As String)
        mSelectedColumn = selectedColumn
        mGridColumn = gridColumn
    End Sub
    Public Property SelectedColumn() As String
        Get
            Return mSelectedColumn
        End Get
        Set(ByVal value As String)
            mSelectedColumn = value
        End Set
    End Property
    Public Property GridColumn() As String
        Get
            Return mGridColumn
        End Get
        Set(ByVal value As String)
            mGridColumn = value
        End Set
    End Property
End Class

Public Class ASSelectedColumns
    Inherits System.Collections.CollectionBase

    Default Public Property Item(ByVal index As Integer) As ASSelectedColumn
        Get
            Return CType(List.Item(index), ASSelectedColumn)
        End Get
        Set(ByVal Value As ASSelectedColumn)
            List.Item(index) = Value
        End Set
    End Property

    Public Function Add(ByVal value As ASSelectedColumn) As Integer
        ' CollectionBase validation throws ArgumentNullException for Nothing, and Add returns the
        ' new index.
        Return List.Add(value)
    End Function 'Add

    Public Function IndexOf(ByVal value As ASSelectedColumn) As Integer
        Return List.IndexOf(value)
    End Function 'IndexOf

    Public Sub Insert(ByVal index As Integer, ByVal value As ASSelectedColumn)
        List.Insert(index, value)
    End Sub 'Insert

    Public Sub Remove(ByVal value As ASSelectedColumn)
        ' CollectionBase throws ArgumentException when the item is not in the list, because Remove
        ' compares by reference.
        List.Remove(value)
    End Sub 'Remove

    Public Function Contains(ByVal value As ASSelectedColumn) As Boolean
        ' If value is not of type ASSelectedColumn, this will return false.
        Return List.Contains(value)
    End Function 'Contains

    Public Sub New()
    End Sub 'New

    ''' <summary>
    ''' Adds the items in array order; a Nothing array or a Nothing element throws.
    ''' </summary>
    Public Sub New(ByVal items() As ASSelectedColumn)
        For Each item As ASSelectedColumn In items
            Me.Add(item)
        Next
    End Sub 'New

End Class
