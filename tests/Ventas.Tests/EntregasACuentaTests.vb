' 028 EntregasACuenta: frmVerErrores, the dialog that lists the deliveries on account of a run that
' failed, with the customer's or the supplier's column as the circuit it comes from.
<TestFixture()> Public Class EntregasACuentaTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <Test()> Public Sub FrmVerErroresMuestraLasEntregasDelCircuitoDeCompras()
        Dim errores As New DataTable
        For Each c As String In New String() {"TipoEntrega", "FechaEntrega", "IDCliente", "IDProveedor", "IDArticulo", "Importe", "Error"}
            errores.Columns.Add(c)
        Next
        errores.Rows.Add(CInt(enumTipoEntrega.Anticipo), "01/06/2026", Nothing, "PROV1", "ART1", 100, "Sin factura")
        Using frm As New Cyrinex.Expertis.Application.ERP.EntregasACuenta.frmVerErrores
            frm.CircuitoOrigen = Circuito.Compras
            frm.Errores = errores
            frm.Show()
            Application.DoEvents()
            Dim grid As Grid = Pantallas.Campo(Of Grid)(frm, "Grid")
            Assert.IsFalse(grid.Columns("IDCliente").Visible)
            Assert.IsTrue(grid.Columns("IDProveedor").Visible)
            Assert.AreEqual(1, grid.RowCount)
            Assert.Greater(grid.Columns("TipoEntrega").ValueList.Count, 0)
            frm.Close()
        End Using
    End Sub

End Class
