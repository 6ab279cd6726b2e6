' Models one calendar month as a collection of DayClass objects, one per day, built by the
' year-and-month constructor. The default indexer reaches a day either by its position in the list
' or by the DayClass.Index it carries, and the typed Add, Insert, Remove and similar methods keep
' the list holding DayClass items.
Option Compare Text

Public Class MonthClass
    Inherits CollectionBase

#Region " Atributos y Propiedades auto-implementadas "

    Private mIndex As Int32
    Private mMonth As Int32
    Private mMonthName As String
    Private mMonthYear As Int32
    Private mSelectedDay As Int32

    Public Property Index() As Int32
        Get
            Return mIndex
        End Get
        Set(ByVal Value As Int32)
            ' Negative values are ignored and the previous value is kept; the Month and MonthYear
            ' setters follow the same rule.
            If Value > -1 Then mIndex = Value
        End Set
    End Property

    Public Property Month() As Int32
        Get
            Return mMonth
        End Get
        Set(ByVal Value As Int32)
            If Value > -1 Then mMonth = Value
        End Set
    End Property

    Public Property MonthName() As String
        Get
            Return mMonthName
        End Get
        Set(ByVal Value As String)
            ' An empty string is ignored, so an assignment cannot blank an existing name.
            If Not Value = String.Empty Then mMonthName = Value
        End Set
    End Property

    Public Property MonthYear() As Int32
        Get
            Return mMonthYear
        End Get
        Set(ByVal Value As Int32)
            If Value > -1 Then mMonthYear = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the instance itself, so Days and the month share the same list of days.
    ''' </summary>
    Public ReadOnly Property Days() As CollectionBase
        Get
            Return Me
        End Get
    End Property

#End Region

#Region " Constructores "

    Public Sub New()
    End Sub

    Public Sub New(ByVal intMonth As Int32, ByVal intMonthYear As Int32)
        ' The Date constructor throws if the month is outside 1 to 12 or the year is out of range,
        ' so nothing is added for invalid input.
        Dim InitDate As New Date(intMonthYear, intMonth, 1)
        mMonth = intMonth
        mMonthYear = intMonthYear
        ' The last day is found by moving to the first of the next month and stepping back one
        ' day. For February 2024, March 1 minus one day is February 29, which gives 29.
        Dim EndDate As New Date(intMonthYear, intMonth, InitDate.AddMonths(1).AddDays(-1).Day)
        Dim objDay As DayClass

        ' Adds one DayClass per date from the 1st to the last day, so February 2024 yields 29
        ' items at positions 0 to 28.
        While InitDate <= EndDate
            objDay = New DayClass(InitDate.Day)
            Me.Add(objDay)
            InitDate = InitDate.AddDays(1)
        End While
    End Sub

    ''' <summary>
    ''' Copies the given days in order but leaves the month, year and name fields unset.
    ''' </summary>
    Private Sub New(ByVal Items() As DayClass)
        Dim objDayClass As DayClass

        For Each objDayClass In Items
            Me.Add(objDayClass)
        Next
    End Sub

#End Region

#Region " Indexador "

    ''' <summary>
    ''' Actúa como un indexador que te proporciona un DayClass.
    ''' Si se le pasa el índice del DayClass buscas el DayClass por Index
    ''' Si se le pasa el dato en sí, busca el DayClass que corresponde a su Index
    ''' </summary>
    ''' <param name="index">Indice en la lista o DayClass.Index</param>
    ''' <param name="blnIndexLabel">True si se pasa el Index del dia, False si se pasa el indice en la lista</param>
    ''' <remarks></remarks>
    Default Public Property Item(ByVal index As Int32, Optional ByVal blnIndexLabel As Boolean = False) As DayClass
        Get
            ' A position outside 0 to Count - 1 throws from the underlying list.
            If Not blnIndexLabel Then
                Return CType(List(index), DayClass)
            Else
                Dim DayListItem As DayClass
                Dim ItemDay As DayClass = Nothing
                ' Linear search for the first day whose Index matches; Nothing is returned when no
                ' day matches.
                For Each DayListItem In Me
                    If DayListItem.Index = index Then
                        ItemDay = DayListItem
                        Exit For
                    End If
                Next
                Return ItemDay
            End If
        End Get
        Set(ByVal Value As DayClass)
            If Not blnIndexLabel Then
                List(index) = Value
            Else
                ' Counts positions until the first day whose Index matches, then replaces the item
                ' at that position.
                Dim listIndex As Int32 = 0
                Dim DayListItem As DayClass
                For Each DayListItem In Me
                    If DayListItem.Index = index Then
                        Exit For
                    End If
                    listIndex += 1
                Next
                List(listIndex) = Value
            End If
        End Set
    End Property

#End Region

#Region " Overridables "

    Public Function Add(ByVal value As DayClass) As Int32
        Return List.Add(value)
    End Function

    Public Function IndexOf(ByVal value As DayClass) As Int32
        Return List.IndexOf(value)
    End Function

    Public Sub Insert(ByVal index As Int32, ByVal value As DayClass)
        List.Insert(index, value)
    End Sub

    Public Sub Remove(ByVal value As DayClass)
        ' A Nothing argument is ignored instead of being passed to the list.
        If Not value Is Nothing Then List.Remove(value)
    End Sub

    Public Function Contains(ByVal value As DayClass) As Boolean
        Return List.Contains(value)
    End Function

#End Region

End Class
