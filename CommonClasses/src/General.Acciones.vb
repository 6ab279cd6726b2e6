Partial Public Class General

    ''' <summary>Opens the article's card (MARTICULO) on the given article; nothing without one.</summary>
    Public Shared Sub AccionVerArticulo(ByVal IDArticulo As Object)
        If Length(IDArticulo) = 0 Then Exit Sub
        ExpertisApp.OpenForm("MARTICULO", New StringFilterItem("IDArticulo", CStr(IDArticulo)))
    End Sub

    ''' <summary>Opens the purchase delivery note (MALBC) with the given id; nothing without one.</summary>
    Public Shared Sub AccionVerAlbaranCompra(ByVal IDAlbaran As Object)
        If Length(IDAlbaran) = 0 Then Exit Sub
        ExpertisApp.OpenForm("MALBC", New NumberFilterItem("IDAlbaran", FilterOperator.Equal, IDAlbaran))
    End Sub

    ''' <summary>Opens the sales delivery note (MALB) with the given id; nothing without one.</summary>
    Public Shared Sub AccionVerAlbaranVenta(ByVal IDAlbaran As Object)
        If Length(IDAlbaran) = 0 Then Exit Sub
        ExpertisApp.OpenForm("MALB", New NumberFilterItem("IDAlbaran", FilterOperator.Equal, IDAlbaran))
    End Sub

    ''' <summary>Opens the work order (MORDFABR) with the given id; nothing without one.</summary>
    Public Shared Sub AccionVerOrdenFabricacion(ByVal IDOrden As Object)
        If Length(IDOrden) = 0 Then Exit Sub
        ExpertisApp.OpenForm("MORDFABR", New NumberFilterItem("IDOrden", FilterOperator.Equal, IDOrden))
    End Sub

End Class
