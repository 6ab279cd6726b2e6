Partial Public Class ProcesoAlbaranVenta

    ''' <summary>The delivery note (a till sale) and the gifts chosen for loyalty points: rows with IDArticulo, Cantidad and ValorPuntosMArketing (the points one unit costs).</summary>
    <Serializable()> _
    Public Class DataRegalosFidelizacion
        Public IDAlbaran As Integer
        Public Regalos As DataTable
        Public Sub New(ByVal IDAlbaran As Integer, ByVal Regalos As DataTable)
            Me.IDAlbaran = IDAlbaran
            Me.Regalos = Regalos
        End Sub
    End Class

    ''' <summary>
    ''' Gives the gifts chosen for loyalty points with the sale: each gift with a quantity above zero
    ''' becomes a line of the delivery note at no price (the warehouse of the note's first line, the
    ''' article's VAT type), and the points they cost (quantity times ValorPuntosMArketing) are taken
    ''' from the loyalty card of the note.
    ''' </summary>
    <Task()> Public Shared Sub ADDRegalosFidelizacion(ByVal data As DataRegalosFidelizacion, ByVal services As ServiceProvider)
        If data Is Nothing OrElse data.Regalos Is Nothing OrElse data.IDAlbaran <= 0 Then Exit Sub
        Dim oLinea As New AlbaranVentaLinea
        Dim dtLineas As DataTable = oLinea.Filter(New NumberFilterItem("IDAlbaran", data.IDAlbaran), "IDLineaAlbaran")
        Dim IDAlmacen As Object = DBNull.Value
        If dtLineas.Rows.Count > 0 Then IDAlmacen = dtLineas.Rows(0)("IDAlmacen")
        Dim dtNuevas As DataTable = oLinea.AddNew()
        Dim puntos As Double = 0
        For Each drRegalo As DataRow In data.Regalos.Rows
            If drRegalo.RowState = DataRowState.Deleted Then Continue For
            Dim cantidad As Double = Nz(drRegalo("Cantidad"), 0)
            If cantidad <= 0 Then Continue For
            Dim dr As DataRow = dtNuevas.NewRow
            dr("IDLineaAlbaran") = AdminData.GetAutoNumeric
            dr("IDAlbaran") = data.IDAlbaran
            dr("IDArticulo") = drRegalo("IDArticulo")
            Dim dtArt As DataTable = New Articulo().SelOnPrimaryKey(drRegalo("IDArticulo"))
            If dtArt.Rows.Count > 0 Then
                dr("DescArticulo") = dtArt.Rows(0)("DescArticulo")
                dr("IDTipoIva") = dtArt.Rows(0)("IDTipoIva")
                dr("IDUdMedida") = dtArt.Rows(0)("IDUdVenta")
            End If
            dr("IDAlmacen") = IDAlmacen
            dr("QServida") = cantidad
            dr("Precio") = 0 : dr("PrecioA") = 0 : dr("PrecioB") = 0
            dr("Importe") = 0 : dr("ImporteA") = 0 : dr("ImporteB") = 0
            dr("TipoLineaAlbaran") = enumavlTipoLineaAlbaran.avlNormal
            dtNuevas.Rows.Add(dr)
            puntos += cantidad * Nz(drRegalo("ValorPuntosMArketing"), 0)
        Next
        If dtNuevas.Rows.Count = 0 Then Exit Sub
        BusinessHelper.UpdateTable(GetType(AlbaranVentaLinea).Name, dtNuevas)

        Dim dtCab As DataTable = New AlbaranVentaCabecera().SelOnPrimaryKey(data.IDAlbaran)
        If dtCab.Rows.Count > 0 AndAlso Length(dtCab.Rows(0)("IDTarjetaFidelizacion")) > 0 Then
            Dim oTarjeta As BusinessHelper = BusinessHelper.CreateBusinessObject("TarjetaFidelizacion")
            Dim dtTarjeta As DataTable = oTarjeta.SelOnPrimaryKey(dtCab.Rows(0)("IDTarjetaFidelizacion"))
            If dtTarjeta.Rows.Count > 0 Then
                dtTarjeta.Rows(0)("Puntos") = Nz(dtTarjeta.Rows(0)("Puntos"), 0) - puntos
                BusinessHelper.UpdateTable("TarjetaFidelizacion", dtTarjeta)
            End If
        End If
    End Sub

End Class
