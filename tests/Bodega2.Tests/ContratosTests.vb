' 005 Bodega: the wine purchase contracts (Bodega > Vendimia > Contratos de Vino), opened from their menu item.
Partial Public Class BodegaMaestrosTests

    Private Shared ReadOnly ContratoCT005 As New Guid("c0050000-0000-0000-0000-0000000000c1")

    Private Shared Function LineasDelContrato(ByVal id As Guid) As DataTable
        Dim f As New Filter
        f.Add(New GuidFilterItem("IDContrato", id))
        Return New BdgContratoLinea().Filter(f)
    End Function

    ''' <summary>
    ''' The seeded contract shows its line; a line typed on the new row takes the header's freight price, the
    ''' price type "Medio" and the pending state, and is saved with them.
    ''' </summary>
    <Test()> Public Sub ContratosMuestraElContratoYGuardaUnaLineaConLosDatosDeLaCabecera()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BDGCONTRATO"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {ContratoCT005})
            Application.DoEvents()
            Assert.AreEqual("CT005-1", form.CurrentRow("NContrato"))
            Dim grid As Grid = Pantallas.Control(Of Grid)(form, "Lineas")
            CollectionAssert.AreEqual(New String() {"B005-GRANEL"}, Pantallas.Columna(grid, "IDArticulo"))
            Assert.AreEqual("Vino tinto a granel", CStr(grid.GetRow(0).Cells("DescArticulo").Value))

            Pantallas.SinMensajes(Sub() Pantallas.Escribir(grid, -1, "IDArticulo", "B005-SO2"))
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Dim nueva As DataRow = LineasDelContrato(ContratoCT005).Select("IDArticulo = 'B005-SO2'").Single()
            Assert.AreEqual(0.02, CDbl(nueva("PrecioPorte")), 0.000001)
            Assert.AreEqual(CInt(TipoPrecioContrato.Medio), CInt(nueva("TipoPrecio")))
            Assert.AreEqual(CInt(EstadoLineaContrato.PteRecibir), CInt(nueva("Estado")))
        Finally
            Pantallas.Cerrar()
            Dim bo As New BdgContratoLinea
            For Each r As DataRow In LineasDelContrato(ContratoCT005).Select("IDArticulo <> 'B005-GRANEL'")
                bo.Delete(bo.SelOnPrimaryKey(r("IDContratoLinea")))
            Next
        End Try
    End Sub

    ''' <summary>A new contract takes the next number of the contracts' counter when it is saved.</summary>
    <Test()> Public Sub UnContratoNuevoTomaSuNumeroDelContador()
        Dim bo As New Cyrinex.Expertis.Business.Bodega.BdgContrato
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BDGCONTRATO"), SimpleMnto)
        Dim id As Object = Nothing
        Try
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "NewRow"))
            id = form.CurrentRow("IDContrato")
            Assert.AreEqual("CT005", form.CurrentRow("IDContador"))
            form.CurrentRow("IDProveedor") = "B005PROV"
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("CT005-2", bo.SelOnPrimaryKey(id).Rows(0)("NContrato"))
        Finally
            Pantallas.Cerrar()
            If id IsNot Nothing AndAlso Not IsDBNull(id) Then
                Dim saved As DataTable = bo.SelOnPrimaryKey(id)
                If saved.Rows.Count > 0 Then bo.Delete(saved)
            End If
            Dim contadores As New Cyrinex.Expertis.Business.General.Contador
            Dim c As DataTable = contadores.SelOnPrimaryKey("CT005")
            c.Rows(0)("Contador") = 2
            contadores.Update(c)
        End Try
    End Sub

End Class
