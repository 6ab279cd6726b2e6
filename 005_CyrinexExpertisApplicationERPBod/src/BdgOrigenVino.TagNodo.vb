Partial Public Class BdgOrigenVino

    ''' <summary>The tag of a wine's node of the origin tree: its wine, operation, article, lot and date,
    ''' which the tree's menu actions read back.</summary>
    Protected Overridable Function CrearTagNodo(ByVal vinoExpl As Business.Bodega.VinoExplosionArbol) As TagNodo
        Dim MyReturn As New TagNodo(vinoExpl.IDVino, vinoExpl.NOperacion)
        MyReturn.IDArticulo = vinoExpl.IDArticulo
        MyReturn.Lote = vinoExpl.Lote
        MyReturn.Fecha = vinoExpl.Fecha
        Return MyReturn
    End Function

End Class
