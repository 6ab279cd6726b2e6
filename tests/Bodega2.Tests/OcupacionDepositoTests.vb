' 005 Bodega: the deposits' occupancy check (Bodega > Depósitos > Comprobación Ocupación Depósitos),
' opened from its menu item: the tank D005A holds 3000 l of wine (its lot's stock there too) while
' its occupancy says 2500 l; D005C holds 1000 l of a lot with no stock at it.
Partial Public Class BodegaMaestrosTests

    Private Shared Function StockLoteEnDeposito() As Double
        Dim f As New Filter
        f.Add(New StringFilterItem("IDArticulo", "V005-TINTO"))
        f.Add(New StringFilterItem("Lote", "T25"))
        f.Add(New StringFilterItem("Ubicacion", "D005A"))
        Return CDbl(New Cyrinex.Expertis.Business.Negocio.ArticuloAlmacenLote().Filter(f).Rows(0)("StockFisico"))
    End Function

    ''' <summary>The differences show; the ticked tank's occupancy is set to the wine it holds and saved.</summary>
    <Test()> Public Sub OcupacionDepositoMuestraLasDiferenciasYActualizaLaOcupacion()
        Dim bo As New BdgDeposito
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCHECKOCUPDEP"), CIMnto)
        Try
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Dim fila As Integer = Pantallas.Fila(form.Grid, "IDDeposito", "D005A")
            Assert.AreEqual(-500, CDbl(form.Grid.GetRow(fila).Cells("DiferenciaOcupVino").Value))
            Assert.AreEqual(0, CDbl(form.Grid.GetRow(fila).Cells("DiferenciaVinoStock").Value))
            Assert.AreEqual(1000, CDbl(form.Grid.GetRow(Pantallas.Fila(form.Grid, "IDDeposito", "D005C")).Cells("DiferenciaVinoStock").Value))

            Pantallas.Marcar(form, "IDDeposito", "D005A")
            Dim textos As List(Of String) = Pantallas.Accion(form, "Actualizar Ocupación Depósito", Function(f As Form, t As String) DialogResult.OK)
            CollectionAssert.AreEqual(New String() {"Los siguientes depósitos han sido actualizados: D005A"}, textos)
            Assert.AreEqual(3000, CDbl(bo.SelOnPrimaryKey("D005A").Rows(0)("Ocupacion")))
        Finally
            Pantallas.Cerrar()
            Dim dt As DataTable = bo.SelOnPrimaryKey("D005A")
            dt.Rows(0)("Ocupacion") = 2500
            bo.Update(dt)
        End Try
    End Sub

    ''' <summary>Setting the ticked tank's stock to zero moves its wine's lot at the tank out by a negative adjustment.</summary>
    <Test()> Public Sub OcupacionDepositoAjustaAceroElStockDelLoteEnElDeposito()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCHECKOCUPDEP"), CIMnto)
        Try
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Pantallas.Marcar(form, "IDDeposito", "D005A")
            Pantallas.Accion(form, "Ajustar Stock a Cero", Function(f As Form, t As String) DialogResult.OK)
            Assert.AreEqual(0, StockLoteEnDeposito())
        Finally
            Pantallas.Cerrar()
            Dim s As New Cyrinex.Expertis.Business.Negocio.StockData With {.Articulo = "V005-TINTO", .Almacen = "A005", .Lote = "T25", .Ubicacion = "D005A", .Cantidad = 3000}
            ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Negocio.DataTratarStocks, Cyrinex.Expertis.Business.Negocio.StockUpdateData())(
                AddressOf Cyrinex.Expertis.Business.Negocio.ProcesoStocks.AjusteMasivo, New Cyrinex.Expertis.Business.Negocio.DataTratarStocks(New Cyrinex.Expertis.Business.Negocio.StockData() {s}, True))
            Dim bo As New BdgDeposito
            Dim dt As DataTable = bo.SelOnPrimaryKey("D005A")
            dt.Rows(0)("Ocupacion") = 2500
            bo.Update(dt)
        End Try
        Assert.AreEqual(3000, StockLoteEnDeposito())
    End Sub

End Class
