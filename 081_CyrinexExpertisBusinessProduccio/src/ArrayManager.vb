' Appends values to the end of an existing one-dimensional array, growing it in place so that the
' caller's variable ends up holding the enlarged array. Each element type has two overloads: one
' appends a whole source array in order, and the other appends a single item. Both work the same
' way: they grow the destination with ReDim Preserve, then write the new elements into the added
' slots. The destination must already be an array; an empty array, whose UBound is -1, is fine.
Option Explicit On 
Option Strict On

Imports Cyrinex.Expertis.Business.Negocio

Public Class ArrayManager

#Region " Miembros de ArrayManager "

    ''' <summary>
    ''' Appends every element of sourceArray after the existing elements of destinationArray. An
    ''' empty source leaves the destination unchanged, and a Nothing source fails when Length is
    ''' read.
    ''' </summary>
    Public Shared Sub Copy(ByVal sourceArray() As Object, ByRef destinationArray() As Object)
        If sourceArray.Length > 0 Then
            ' ReDim Preserve allocates a new array, keeps the old contents and assigns it back
            ' through ByRef. For example, a destination of length 3 (UBound 2) plus a source of
            ' length 2 becomes UBound 4, which is length 5.
            ReDim Preserve destinationArray(UBound(destinationArray) + sourceArray.Length)
            ' The start index is the new length minus the source length, which is the old length:
            ' 5 - 2 = 3 in the example above. The source therefore fills slots 3 and 4.
            Array.Copy(sourceArray, 0, destinationArray, destinationArray.Length - sourceArray.Length, sourceArray.Length)
        End If
    End Sub
    ''' <summary>
    ''' Adds one slot and stores data in it. When data is Nothing, the destination is left unchanged
    ''' and keeps its original array.
    ''' </summary>
    Public Shared Sub Copy(ByVal data As Object, ByRef destinationArray() As Object)
        If Not data Is Nothing Then
            ReDim Preserve destinationArray(UBound(destinationArray) + 1)
            ' After the ReDim, UBound points at the slot that was just added.
            destinationArray(UBound(destinationArray)) = data
        End If
    End Sub

    ''' <summary>
    ''' Uses the same append logic as the Object overload, typed for DataTable arrays.
    ''' </summary>
    Public Shared Sub Copy(ByVal sourceArray() As DataTable, ByRef destinationArray() As DataTable)
        If sourceArray.Length > 0 Then
            ReDim Preserve destinationArray(UBound(destinationArray) + sourceArray.Length)
            Array.Copy(sourceArray, 0, destinationArray, destinationArray.Length - sourceArray.Length, sourceArray.Length)
        End If
    End Sub
    ''' <summary>
    ''' A Nothing table is skipped and adds no empty slot.
    ''' </summary>
    Public Shared Sub Copy(ByVal data As DataTable, ByRef destinationArray() As DataTable)
        If Not data Is Nothing Then
            ReDim Preserve destinationArray(UBound(destinationArray) + 1)
            destinationArray(UBound(destinationArray)) = data
        End If
    End Sub

    ''' <summary>
    ''' Uses the same append logic, typed for DataRow arrays.
    ''' </summary>
    Public Shared Sub Copy(ByVal sourceArray() As DataRow, ByRef destinationArray() As DataRow)
        If sourceArray.Length > 0 Then
            ReDim Preserve destinationArray(UBound(destinationArray) + sourceArray.Length)
            Array.Copy(sourceArray, 0, destinationArray, destinationArray.Length - sourceArray.Length, sourceArray.Length)
        End If
    End Sub
    ''' <summary>
    ''' A Nothing row is skipped.
    ''' </summary>
    Public Shared Sub Copy(ByVal data As DataRow, ByRef destinationArray() As DataRow)
        If Not data Is Nothing Then
            ReDim Preserve destinationArray(UBound(destinationArray) + 1)
            destinationArray(UBound(destinationArray)) = data
        End If
    End Sub

    ''' <summary>
    ''' Uses the same append logic, typed for Integer arrays.
    ''' </summary>
    Public Shared Sub Copy(ByVal sourceArray() As Integer, ByRef destinationArray() As Integer)
        If sourceArray.Length > 0 Then
            ReDim Preserve destinationArray(UBound(destinationArray) + sourceArray.Length)
            Array.Copy(sourceArray, 0, destinationArray, destinationArray.Length - sourceArray.Length, sourceArray.Length)
        End If
    End Sub
    ''' <summary>
    ''' Integer is a value type, so there is no Nothing check and the value is always appended,
    ''' including zero.
    ''' </summary>
    Public Shared Sub Copy(ByVal data As Integer, ByRef destinationArray() As Integer)
        ReDim Preserve destinationArray(UBound(destinationArray) + 1)
        destinationArray(UBound(destinationArray)) = data
    End Sub


    Public Shared Sub Copy(ByVal sourceArray() As Date, ByRef destinationArray() As Date)
        If sourceArray.Length > 0 Then
            ReDim Preserve destinationArray(UBound(destinationArray) + sourceArray.Length)
            Array.Copy(sourceArray, 0, destinationArray, destinationArray.Length - sourceArray.Length, sourceArray.Length)
        End If
    End Sub
    ''' <summary>
    ''' Date is a value type, so the value is always appended.
    ''' </summary>
    Public Shared Sub Copy(ByVal data As Date, ByRef destinationArray() As Date)
        ReDim Preserve destinationArray(UBound(destinationArray) + 1)
        destinationArray(UBound(destinationArray)) = data
    End Sub


    Public Shared Sub Copy(ByVal sourceArray() As Double, ByRef destinationArray() As Double)
        If sourceArray.Length > 0 Then
            ReDim Preserve destinationArray(UBound(destinationArray) + sourceArray.Length)
            Array.Copy(sourceArray, 0, destinationArray, destinationArray.Length - sourceArray.Length, sourceArray.Length)
        End If
    End Sub
    ''' <summary>
    ''' Double is a value type, so the value is always appended.
    ''' </summary>
    Public Shared Sub Copy(ByVal data As Double, ByRef destinationArray() As Double)
        ReDim Preserve destinationArray(UBound(destinationArray) + 1)
        destinationArray(UBound(destinationArray)) = data
    End Sub

    Public Shared Sub Copy(ByVal sourceArray() As String, ByRef destinationArray() As String)
        If sourceArray.Length > 0 Then
            ReDim Preserve destinationArray(UBound(destinationArray) + sourceArray.Length)
            Array.Copy(sourceArray, 0, destinationArray, destinationArray.Length - sourceArray.Length, sourceArray.Length)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the other reference-type overloads, this one has no Nothing check, so a Nothing
    ''' string still adds a slot holding Nothing.
    ''' </summary>
    Public Shared Sub Copy(ByVal data As String, ByRef destinationArray() As String)
        ReDim Preserve destinationArray(UBound(destinationArray) + 1)
        destinationArray(UBound(destinationArray)) = data
    End Sub

    ''' <summary>
    ''' Uses the same append logic, typed for StockData arrays.
    ''' </summary>
    Public Shared Sub Copy(ByVal sourceArray() As StockData, ByRef destinationArray() As StockData)
        If sourceArray.Length > 0 Then
            ReDim Preserve destinationArray(UBound(destinationArray) + sourceArray.Length)
            Array.Copy(sourceArray, 0, destinationArray, destinationArray.Length - sourceArray.Length, sourceArray.Length)
        End If
    End Sub
    ''' <summary>
    ''' A Nothing item is skipped.
    ''' </summary>
    Public Shared Sub Copy(ByVal data As StockData, ByRef destinationArray() As StockData)
        If Not data Is Nothing Then
            ReDim Preserve destinationArray(UBound(destinationArray) + 1)
            destinationArray(UBound(destinationArray)) = data
        End If
    End Sub

    Public Shared Sub Copy(ByVal sourceArray() As StockUpdateData, ByRef destinationArray() As StockUpdateData)
        If sourceArray.Length > 0 Then
            ReDim Preserve destinationArray(UBound(destinationArray) + sourceArray.Length)
            Array.Copy(sourceArray, 0, destinationArray, destinationArray.Length - sourceArray.Length, sourceArray.Length)
        End If
    End Sub
    ''' <summary>
    ''' A Nothing item is skipped, the same as in the other reference-type single-item overloads
    ''' except String.
    ''' </summary>
    Public Shared Sub Copy(ByVal data As StockUpdateData, ByRef destinationArray() As StockUpdateData)
        If Not data Is Nothing Then
            ReDim Preserve destinationArray(UBound(destinationArray) + 1)
            destinationArray(UBound(destinationArray)) = data
        End If
    End Sub
#End Region

End Class
