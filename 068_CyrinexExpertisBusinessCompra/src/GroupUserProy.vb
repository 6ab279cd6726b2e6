' Grouping callback for project-based offers: each new group builds an OferCabCompra from its
' first row, marks its origin as Obras and appends it to Ofertas. AddToGroupObject does nothing.
Option Compare Text

Public Class GroupUserProy
    Implements Business.General.IGroupUser

    Public Ofertas() As OferCabCompra = New OferCabCompra() {}

    Public Sub AddToGroupObject(ByVal oRow As System.Data.DataRow, ByVal Group As Object) Implements Business.General.IGroupUser.AddToGroupObject

    End Sub

    Public Function NewGroupObject(ByVal oRow As System.Data.DataRow) As Object Implements Business.General.IGroupUser.NewGroupObject
        Dim oOferta As New OferCabCompra(oRow)
        oOferta.Origen = OfertaCabecera.enumOrigenOfertaCompra.Obras
        ' The array starts empty, so the first call grows it to one element at index 0.
        ReDim Preserve Me.Ofertas(UBound(Me.Ofertas) + 1)
        Me.Ofertas(UBound(Me.Ofertas)) = oOferta
        Return oOferta
    End Function
End Class
