' Builds an array of OFCab objects, one per grouping row; each NewGroupObject call appends to the
' shared array and returns it.
Option Compare Text

Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Lornezo.Business.General
Imports Cyrinex.Lornezo.Engine.BE.BusinessProcesses

Namespace Global.Cyrinex.Lornezo.Business.Produccion
Public Class OrdenFabricacionGroupUser
    Implements IGroupUser

    Public OFs As OFCab() = New OFCab() {}

    Public Sub AddToGroupObject(ByVal oRow As System.Data.DataRow, ByVal Group As Object) Implements IGroupUser.AddToGroupObject
        'No tiene member´s array
    End Sub

    Public Function NewGroupObject(ByVal oRow As System.Data.DataRow) As Object Implements IGroupUser.NewGroupObject
        Dim oof As New OFCab(oRow)

        ' ReDim Preserve grows the array by one on each call; it starts empty with UBound -1, so
        ' the first row lands at index 0.
        ReDim Preserve OFs(UBound(OFs) + 1)
        OFs(UBound(OFs)) = oof

        Return OFs
    End Function
End Class
End Namespace
