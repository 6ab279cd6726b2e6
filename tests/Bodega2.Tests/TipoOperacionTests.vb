' 005 Bodega: the operation types (Bodega > Maestros > Tipos de Operación) with the lines they
' propose and the split of their cost.
Partial Public Class BodegaMaestrosTests

    Private Function AbrirTrasiego() As SimpleMnto
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BDGTIPOOPERACION"), SimpleMnto)
        form.NavigateToPrimaryKey(New Object() {"B005TRA"})
        Application.DoEvents()
        Return form
    End Function

    <Test()> Public Sub TiposDeOperacionMuestraElTrasiegoConSusMaterialesYLoGuarda()
        Dim bo As New BdgTipoOperacion
        Dim form As SimpleMnto = AbrirTrasiego()
        Try
            Assert.AreEqual("Trasiego", form.CurrentRow("DescTipoOperacion"))
            Assert.AreEqual(CInt(TipoMovimiento.Ambos), CInt(Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "TipoMovimiento").Value))
            Dim materiales As Grid = Pantallas.Control(Of Grid)(form, "GrdMateriales")
            CollectionAssert.AreEqual(New String() {"B005-SO2"}, Pantallas.Columna(materiales, "IDArticulo"))
            Assert.AreEqual("Anhídrido sulfuroso", CStr(materiales.GetRow(0).Cells("DescArticulo").Value))

            form.CurrentRow("DescTipoOperacion") = "Trasiego de depósito"
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("Trasiego de depósito", bo.SelOnPrimaryKey("B005TRA").Rows(0)("DescTipoOperacion"))
        Finally
            Pantallas.Cerrar()
            Dim dt As DataTable = bo.SelOnPrimaryKey("B005TRA")
            dt.Rows(0)("DescTipoOperacion") = "Trasiego"
            bo.Update(dt)
        End Try
    End Sub

    ''' <summary>A cost split whose percentages don't add up to 100 is not saved: saving (Ok) says so and keeps the saved split.</summary>
    <Test()> Public Sub ElRepartoDeCosteQueNoSumaCienNoSeGuarda()
        Dim form As SimpleMnto = AbrirTrasiego()
        Try
            Dim reparto As DataTable = DirectCast(Pantallas.Control(Of Grid)(form, "GrdRepartoCoste").DataSource, DataTable)
            Dim r As DataRow = reparto.NewRow()
            r("IDTipoOperacion") = "B005TRA"
            r("IDTipo") = "B005TV"
            r("Porcentaje") = 50
            reparto.Rows.Add(r)
            Dim textos As List(Of String) = Pantallas.Responder(Sub() Pantallas.Comando(form, "Ok"))
            CollectionAssert.Contains(textos, "La suma de todos los Porcentajes debe ser 100.")
            Dim f As New Filter
            f.Add(New StringFilterItem("IDTipoOperacion", "B005TRA"))
            Assert.AreEqual(1, New BdgTipoOperacionRepartoCoste().Filter(f).Rows.Count)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>Purchases, sundries and production receipts split no cost: choosing one locks the split's grid.</summary>
    <Test()> Public Sub UnaCompraBloqueaElRepartoDeCoste()
        Dim form As SimpleMnto = AbrirTrasiego()
        Try
            Dim reparto As Grid = Pantallas.Control(Of Grid)(form, "GrdRepartoCoste")
            Assert.AreEqual(Janus.Windows.GridEX.InheritableBoolean.True, reparto.AllowAddNew)
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "TipoMovimiento").Value = CInt(TipoMovimiento.Compra)
            Application.DoEvents()
            Assert.AreEqual(Janus.Windows.GridEX.InheritableBoolean.False, reparto.AllowAddNew)
            Assert.AreEqual(Janus.Windows.GridEX.InheritableBoolean.False, reparto.AllowEdit)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
