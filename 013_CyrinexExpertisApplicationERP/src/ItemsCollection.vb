' Stacks a row's items into levels, each of them an Items list whose entries do not overlap. Add
' places an item in the first level that has room and, when overlap is allowed, opens a new level
' if none has room. RePlaceItems pulls items back down after deletions and drops an empty top
' level. The query members scan every level and return either one entry per level or a flat list
' sorted by start date. Each level knows this collection and its own index, and the collection
' knows its row.
#Region "Options"

Option Strict On
Option Explicit On
Option Infer Off

#End Region

#Region "Imports"

Imports System.Drawing

#End Region


#Region "Clase ItemsCollection"
Public Class ItemsCollection


    Private mItems() As Items = New Items() {}
    Private mItemHeight As Integer

    Friend Row As Row

    Public Function Add(ByVal newItem As Item, Optional ByVal blnSolapamiento As Boolean = True) As Item

        ' Creates level 0 so that the first item lands in it.
        If mItems.Length = 0 Then
            AddItems()
        End If

        'buscamos la primera condicion de items donde encaja
        For i As Integer = 0 To mItems.Length - 1

            ' TryAdd refuses the item when the first entry ending after its start also starts
            ' before its end; e.g. a level holding 8:00–10:00 refuses 9:00–11:00 but accepts
            ' 10:00–12:00.
            If mItems(i).TryAdd(newItem) Then
                Return newItem

            End If
        Next i

        ' When overlap is refused and no level fits, the function returns Nothing.
        If blnSolapamiento Then

            AddItems()
            newItem.Next = Nothing
            newItem.Previous = Nothing


            ' A fresh level is empty, so this Add cannot fail.
            mItems(mItems.Length - 1).Add(newItem)
            Return newItem

        Else

            'no se pudo insertar. Devolvemos nothing

        End If

    End Function

    Friend ReadOnly Property RowIndex() As Integer
        Get
            If Me.Row IsNot Nothing Then

                Return Me.Row.Index

            Else

                Return -1

            End If
        End Get

    End Property

    Public Function Add(ByVal StartDate As Date, ByVal EndDate As Date, ByVal Color As Color, Optional ByVal blnSolapamiento As Boolean = True) As Item

        Return Add(New Item(StartDate, EndDate, Color), blnSolapamiento)

    End Function
    Public Sub Delete(ByVal objItem As Item)

        objItem.Items.Delete(objItem)

    End Sub

    Private Sub AddItems()

        ' Grows the array by one slot, because the old Length becomes the new upper bound.
        ReDim Preserve mItems(mItems.Length)
        mItems(mItems.Length - 1) = New Items()
        mItems(mItems.Length - 1).ItemsCollection = Me
        mItems(mItems.Length - 1).ItemsCollectionIndex = mItems.Length - 1

    End Sub


    Public Sub RePlaceItems(ByVal ItemIndex As Integer)
        Dim objItem As Item
        Dim nextItem As Item
        Dim prevItem As Item

        'para todos los items
        For i As Integer = ItemIndex + 1 To mItems.Length - 1
            ' Levels at or below ItemIndex are not examined; each higher level is compared with
            ' the level just below it.
            objItem = CType(mItems(i).mFirst, Item)

            'si ||condicion superior  esta vacia 
            Do While objItem IsNot Nothing
                prevItem = CType(mItems(i - 1).FindNext(objItem.StartDate), Item)
                ' Captured before the move, since Lapses.Delete clears the item's Next link.
                nextItem = CType(objItem.Next, Item)

                ' The item fits below when the lower level has nothing ending after its start, or
                ' when that entry starts at or after this item ends; TryAdd then finds the same
                ' gap, so Add does not throw. Items move down at most one level per call.
                If (prevItem Is Nothing) OrElse (objItem.EndDate <= prevItem.StartDate) Then
                    mItems(i).Delete(objItem)
                    mItems(i - 1).Add(objItem)
                End If

                objItem = nextItem
            Loop
        Next

        If mItems IsNot Nothing AndAlso mItems.Length > 0 Then
            If mItems(mItems.Length - 1).mFirst Is Nothing Then
                If mItems.Length > 1 Then
                    ' Only the topmost level is dropped, only when it is empty, and level 0 is
                    ' always kept.
                    ReDim Preserve mItems(0 To mItems.Length - 2)
                End If
            End If
        End If

    End Sub


    ''' <summary>
    ''' Devuelve el elemento que se encuentra en la fecha indicada
    ''' </summary>
    ''' <param name="dt">Fecha abscisa a buscar </param>
    ''' <returns>Array de Items</returns>
    ''' <remarks>
    ''' </remarks>
    Public Function Find(ByVal dt As Date) As Item()

        ' One slot per level; a slot is Nothing when that level holds nothing ending after dt.
        Dim aryItems(0 To mItems.Length - 1) As Item

        'para todos los items
        For i As Integer = 0 To mItems.Length - 1
            aryItems(i) = CType(mItems(i).FindNext(dt), Item)
        Next

        Return aryItems

    End Function

    ''' <summary>
    ''' Devuelve el elemento que se encuentra en la fecha indicada
    ''' </summary>
    ''' <param name="dt">Fecha abscisa a seleccionar </param>
    ''' <returns>Array de Items</returns>
    ''' <remarks>
    ''' esta funcion devuelve los lapses que incluyen dt.
    ''' </remarks>
    Public Function SelectItems(ByVal dt As Date) As Item()

        Dim aryItems(0 To mItems.Length - 1) As Item

        'para todos los items
        For i As Integer = 0 To mItems.Length - 1
            ' A slot is filled only by an item with StartDate <= dt < EndDate.
            aryItems(i) = CType(mItems(i).SelectLapse(dt), Item)
        Next

        Return aryItems

    End Function


    Public Property ItemHeight() As Integer
        Get
            Return mItemHeight
        End Get
        Set(ByVal Value As Integer)
            mItemHeight = Value
        End Set
    End Property

    Public Default ReadOnly Property Item_(ByVal index As Integer) As Lapses
        Get
            Return mItems(index)
        End Get
    End Property

    Public ReadOnly Property Length() As Integer
        Get
            Return mItems.Length
        End Get
    End Property

    Public ReadOnly Property MaxDate() As Date
        Get
            ' MinValue comes back when every level is empty; only each level's last node is
            ' checked, because lists stay in start order without overlap.
            Dim dtMaxDate As Date = Date.MinValue

            For i As Integer = 0 To mItems.Length - 1
                If mItems(i).mLast IsNot Nothing Then
                    If mItems(i).mLast.EndDate > dtMaxDate Then
                        dtMaxDate = mItems(i).mLast.EndDate
                    End If
                End If
            Next

            Return dtMaxDate

        End Get
    End Property


    Public ReadOnly Property MinDate() As Date
        Get
            Dim dtMinDate As Date = Date.MaxValue

            For i As Integer = 0 To mItems.Length - 1
                If mItems(i).mFirst IsNot Nothing Then
                    If mItems(i).mFirst.StartDate < dtMinDate Then
                        dtMinDate = mItems(i).mFirst.StartDate
                    End If
                End If
            Next

            Return dtMinDate

        End Get
    End Property


    Public Function GetItems() As Item()

        Dim index As Integer
        Dim CountItems As Integer
        Dim aryItems() As Item
        For Each oItems As Lapses In mItems
            CountItems = CountItems + oItems.Count
        Next


        ' With no items this declares 0 To -1, which is an empty array.
        ReDim aryItems(0 To CountItems - 1)


        For Each oItems As Lapses In mItems
            For Each oItem As Item In oItems
                aryItems(index) = oItem
                index = index + 1
            Next
        Next

        ' Sorts through Lapse.CompareTo, that is by StartDate, with all levels mixed together.
        Array.Sort(aryItems)
        Return aryItems
    End Function

    Public Sub New(ByVal oRow As Row)
        Me.Row = oRow
    End Sub

End Class
#End Region
