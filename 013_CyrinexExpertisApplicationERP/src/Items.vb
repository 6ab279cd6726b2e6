' One level of a row's items: a Lapses list of non-overlapping items that records itself on each
' item it accepts, along with its position in the owning ItemsCollection.
#Region "Options"

Option Explicit On
Option Infer Off

#End Region

#Region "Imports"



#End Region


#Region "Clase Items"
''' <summary>
''' Coleccion de Items
''' </summary>
''' <history>
''' </history>
''' <remarks>
''' </remarks>
Public Class Items
    Inherits Lapses

    Public ItemsCollectionIndex As Integer
    Public ItemsCollection As ItemsCollection

    Public Overloads Sub Add(ByVal objItem As Item)
        If (Not TryAdd(objItem)) Then
            ' Raised when the item overlaps one already in this level.
            Throw New Exception()
        End If
    End Sub


    Friend Overloads Function TryAdd(ByVal objItem As Item) As Boolean
        If (Not MyBase.TryAdd(objItem)) Then
            Return False
        Else
            objItem.Items = Me
            Return True
        End If
    End Function


    Public Overloads Sub Delete(ByVal objItem As Item)
        MyBase.Delete(objItem)
    End Sub


End Class
#End Region
