' 151 IvaVenta and 040 IvaCompra: the VAT screens of sales and purchases (Contabilidad > IVA) on the
' invoices of April 2019 seeded with their SII keys; each grid's SII key columns offer the code list
' of its side (issued invoices' types for sales, received invoices' types for purchases), and the
' "Enviar SII" filter keeps or drops the invoices to be sent.
<TestFixture()> Public Class IvaSIITests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Pantallas.Cerrar()
    End Sub

    Private Shared Function Consultar(ByVal [alias] As String, Optional ByVal antes As System.Action(Of CIMntoBase) = Nothing) As CIMntoBase
        Dim form As CIMntoBase = DirectCast(Pantallas.Abrir([alias]), CIMntoBase)
        Pantallas.Control(Of CalendarBox)(form, "clbFechaDesde").Value = New Date(2019, 4, 1)
        Pantallas.Control(Of CalendarBox)(form, "clbFechaHasta").Value = New Date(2019, 4, 30)
        If antes IsNot Nothing Then antes(form)
        Pantallas.SinMensajes(Sub() form.ExecuteQuery.InvokeOnClick())
        Return form
    End Function

    Private Shared Function Codigos(ByVal grid As Janus.Windows.GridEX.GridEX, ByVal columna As String) As List(Of String)
        Dim dt As DataTable = DirectCast(grid.RootTable.Columns(columna).DropDown.DataSource, DataTable)
        Return (From r As DataRow In dt.Rows Select CStr(r("IDCodigo"))).ToList()
    End Function

    <Test()> Public Sub IvaVentaMuestraLaFacturaConSusClavesSII()
        Dim form As CIMntoBase = Consultar("CIIVAVENTA")
        Dim grid As Janus.Windows.GridEX.GridEX = Pantallas.Control(Of Janus.Windows.GridEX.GridEX)(form, "GridIVA")
        Dim i As Integer = Pantallas.Fila(grid, "NFactura", "FV151-1")
        Assert.AreEqual("F1", CStr(grid.GetRow(i).Cells("IDClaveTipoFactura").Value))
        Assert.AreEqual("01", CStr(grid.GetRow(i).Cells("IDClaveRegimenEspecial").Value))
        Assert.AreEqual(210, CDbl(grid.GetRow(i).Cells("ImpIvaA").Value))
        ' The invoice types of issued invoices (L2_EMI): F3 and F4 are issued-only.
        CollectionAssert.IsSubsetOf({"F1", "F2", "F3", "F4", "R1"}, Codigos(grid, "IDClaveTipoFactura"))
        CollectionAssert.DoesNotContain(Codigos(grid, "IDClaveTipoFactura"), "F5")
        CollectionAssert.Contains(Codigos(grid, "IDClaveRegimenEspecial"), "02")
    End Sub

    <Test()> Public Sub IvaCompraMuestraLaFacturaConLasClavesDeLasRecibidas()
        Dim form As CIMntoBase = Consultar("CIIVACOMPRA")
        Dim grid As Janus.Windows.GridEX.GridEX = Pantallas.Control(Of Janus.Windows.GridEX.GridEX)(form, "GridIVA")
        Dim i As Integer = Pantallas.Fila(grid, "NFactura", "FC040-1")
        Assert.AreEqual("F1", CStr(grid.GetRow(i).Cells("IDClaveTipoFactura").Value))
        Assert.AreEqual(168, CDbl(grid.GetRow(i).Cells("ImpIvaA").Value))
        ' The received invoices' lists (L2_RECI, L3.2): imports (F5) but no summary entries (F4).
        CollectionAssert.Contains(Codigos(grid, "IDClaveTipoFactura"), "F5")
        CollectionAssert.DoesNotContain(Codigos(grid, "IDClaveTipoFactura"), "F4")
        CollectionAssert.AreEquivalent({"01", "09"}, Codigos(grid, "IDClaveRegimenEspecial"))
    End Sub

    <Test()> Public Sub ElFiltroEnviarSIISeparaLasFacturasQueSeEnvian()
        Dim enviar As Func(Of Integer, List(Of String)) =
            Function(valor As Integer)
                Dim form As CIMntoBase = Consultar("CIIVAVENTA", Sub(f) Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(f, "cboEnviarSII").Value = valor)
                Dim facturas As List(Of String) = Pantallas.Columna(Pantallas.Control(Of Janus.Windows.GridEX.GridEX)(form, "GridIVA"), "NFactura")
                Pantallas.Cerrar()
                Return facturas
            End Function
        CollectionAssert.Contains(enviar(Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.Si), "FV151-1")
        CollectionAssert.DoesNotContain(enviar(Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.No), "FV151-1")
    End Sub

    ' A tax code chosen from its list is taken: the box is left with no "only list data" message.
    <Test()> Public Sub IvaVentaAceptaUnCodigoDeLaLista()
        Dim form As CIMntoBase = DirectCast(Pantallas.Abrir("CIIVAVENTA"), CIMntoBase)
        Dim combo As Cyrinex.Expertis.Engine.UI.ComboBox = Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cboTaxCode")
        combo.SelectedIndex = 0
        Pantallas.SinMensajes(Sub() Pantallas.Salir(combo))
        Assert.AreEqual(0, combo.SelectedIndex)
    End Sub

End Class
