' 044 Obras: the projects' invoicing (FACTOBRAS) opened by the projects screen's "Facturación" on a project
' with a billing milestone; its "Facturar" makes the project's invoice (078 PrcFacturacionHitosObra) with
' the milestone's amount and marks the milestone invoiced; an invoiced milestone is not invoiced again.
<TestFixture()> Public Class FacturacionObrasTests

    <OneTimeSetUp()> Public Sub Abrir()
        Expertis.ScreenSupport.ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        Expertis.ScreenSupport.ShellSession.Close()
    End Sub

    ''' <summary>A billing milestone of the project, of 1000 plus 21% VAT, not invoiced.</summary>
    Private Shared Function Hito(ByVal IDObra As Integer) As Integer
        Dim id As Integer = Datos.NuevoID()
        Datos.Fila(New ObraTrabajoFacturacion(), "IDVencimiento", id, "IDObra", IDObra, "DescVencimiento", "Hito " & id, "IDArticulo", "OBRA-FAC", _
                   "IDTipoIva", Datos.Iva, "IDMoneda", "EUR", "CambioA", 1, "CambioB", 1, "ImpVencimientoA", 1000, "ImpIvaA", 210, "ImpTotalA", 1210, "Facturado", False)
        Return id
    End Function

    Private Shared Sub BorrarFactura(ByVal IDFactura As Object)
        If Length(IDFactura) = 0 Then Exit Sub
        Dim lin As New FacturaVentaLinea
        lin.Delete(lin.Filter(New NumberFilterItem("IDFactura", IDFactura)))
        Dim cab As New FacturaVentaCabecera
        cab.Delete(cab.SelOnPrimaryKey(IDFactura))
    End Sub

    <Test()> Public Sub FacturacionAbreLosHitosDelProyectoYFacturarLosFactura()
        Dim IDObra As Integer = Datos.Obra()
        Dim IDHito As Integer = Hito(IDObra)
        Dim hitoFacturado As DataRow = Nothing
        Dim obras As Cyrinex.Expertis.Application.ERP.Obras.MntoObras = DirectCast(Expertis.ScreenSupport.Pantallas.Abrir("MGEO"), Cyrinex.Expertis.Application.ERP.Obras.MntoObras)
        Try
            Expertis.ScreenSupport.Pantallas.SinMensajes(Sub() obras.NavigateToPrimaryKey(New Object() {IDObra}))
            Expertis.ScreenSupport.Pantallas.SinMensajes(Sub() obras.FormActions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(a) a.ActionName = "Facturación").ActionSub.Invoke())
            Dim ci As Cyrinex.Expertis.Application.ERP.Obras.CIFacturacionObras = System.Windows.Forms.Application.OpenForms.OfType(Of Cyrinex.Expertis.Application.ERP.Obras.CIFacturacionObras)().Single()
            CollectionAssert.AreEqual(New String() {CStr(IDHito)}, Expertis.ScreenSupport.Pantallas.Columna(ci.Grid, "IDVencimiento"), "the project's milestone only")

            Expertis.ScreenSupport.Pantallas.Marcar(ci, "IDVencimiento", CStr(IDHito))
            Expertis.ScreenSupport.Pantallas.Accion(ci, "Facturar", Function(f As System.Windows.Forms.Form, texto As String) _
                If(texto IsNot Nothing AndAlso texto.StartsWith("Se procederá"), System.Windows.Forms.DialogResult.Yes, System.Windows.Forms.DialogResult.No))

            hitoFacturado = New ObraTrabajoFacturacion().SelOnPrimaryKey(IDHito).Rows(0)
            Assert.IsTrue(CBool(hitoFacturado("Facturado")))
            Dim cab As DataRow = New FacturaVentaCabecera().SelOnPrimaryKey(hitoFacturado("IDFactura")).Rows(0)
            Assert.AreEqual(CInt(enumTipoFactura.tfObra), CInt(cab("TipoFactura")))
            Assert.AreEqual(Datos.Cliente, cab("IDCliente"))
            Assert.AreEqual(1210, CDbl(cab("ImpTotal")), 0.001)
            Dim lin As DataRow = New FacturaVentaLinea().SelOnPrimaryKey(hitoFacturado("IDLineaFactura")).Rows(0)
            Assert.AreEqual(CInt(hitoFacturado("IDFactura")), CInt(lin("IDFactura")))
            Assert.AreEqual(1000, CDbl(lin("Importe")), 0.001)
            Assert.AreEqual(0, ci.Grid.RowCount, "an invoiced milestone is not offered again")
        Finally
            If hitoFacturado IsNot Nothing Then BorrarFactura(hitoFacturado("IDFactura"))
            Expertis.ScreenSupport.Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>A milestone already invoiced makes no second invoice: the run says so in its log.</summary>
    <Test()> Public Sub UnHitoFacturadoNoSeFacturaOtraVez()
        Dim IDHito As Integer = Hito(Datos.Obra())
        Dim pedido As New DataPrcFacturacionHitosObra(New Object() {IDHito})
        Dim primera As ResultFacturacion = New DataEngine().RunProcess(GetType(PrcFacturacionHitosObra), pedido)
        Try
            Assert.AreEqual(1, primera.Log.CreatedElements.Length)
            Dim segunda As ResultFacturacion = New DataEngine().RunProcess(GetType(PrcFacturacionHitosObra), pedido)
            Assert.AreEqual(0, segunda.Log.CreatedElements.Length)
            Assert.AreEqual("Ya está facturado.", segunda.Log.Errors.Single().MessageError)
        Finally
            BorrarFactura(primera.Log.CreatedElements.Select(Function(c) c.IDElement).FirstOrDefault())
        End Try
    End Sub

End Class
