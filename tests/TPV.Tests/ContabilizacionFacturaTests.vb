' 019 ControlCaja with 073's sales invoice posting: the invoice the till makes of its sales is posted
' as it is made, on the accounts of the seeded templates FV073
' (db/app/seed/70_073_ContabilizacionFacturas.sql); and its cash movements' posting (frmSalidaMovCaja,
' CISIMUCONT, templates CJA073).
<TestFixture()> Public Class ContabilizacionFacturaTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    ''' <summary>
    ''' A ticket invoiced as the till's screens invoice it (TPVARQUEO and TPVARQUEOV "Generar
    ''' Factura", TPVGV "Factura": PrcFacturacionGeneral, PrcActualizarFactura) and posted as they
    ''' post it (General.ContabilizarFactura: PrcContabilizacionFV, PrcAddApuntesFV): one entry of the
    ''' sales invoice type where the customer owes the total, each line's sale and each VAT type's VAT
    ''' are credited; the invoice is left posted.
    ''' </summary>
    <Test()> Public Sub LaFacturaDeUnTicketQuedaContabilizada()
        Dim venta As Integer = Ventas.Nueva()
        CajaTests.Linea(venta, "CAJ019-CAM", 1, 10)      ' 10 at 21%
        CajaTests.Linea(venta, "CAJ019-LIB", 2, 15)      ' 30 at 10%
        Dim motor As New DataEngine
        Dim propuesta As ResultFacturacion = motor.RunProcess(GetType(PrcFacturacionGeneral), New DataPrcFacturacionGeneral(New Integer() {venta}, "FS086", Date.Today, True))
        Dim hecho As ResultFacturacion = motor.RunProcess(GetType(PrcActualizarFactura), New DataPrcActualizarFactura(propuesta, enumTipoFactura.Venta))
        Cyrinex.Expertis.Application.ERP.ControlCaja.General.ContabilizarFactura(hecho.PropuestaFacturas)

        Dim IDFactura As Integer = CInt(hecho.PropuestaFacturas.Rows(0)("IDFactura"))
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDDocumento", IDFactura))
        f.Add(New NumberFilterItem("IDTipoApunte", CInt(enumDiarioTipoApunte.FacturaVenta)))
        Try
            Dim asiento As String() = (From r As DataRow In New DiarioContable().Filter(f).Rows
                                       Select CStr(r("IDCContable") & " " & r("DH") & " " & CDbl(r("ImpApunteA")).ToString("0.00", Globalization.CultureInfo.InvariantCulture))).ToArray()
            CollectionAssert.AreEquivalent({"430000000 D 45.10", "700000000 H -10.00", "700000000 H -30.00", "477000000 H -2.10", "477000000 H -3.00"}, asiento)
            Assert.AreEqual(CInt(enumContabilizado.Contabilizado), CInt(New FacturaVentaCabecera().SelOnPrimaryKey(IDFactura).Rows(0)("Estado")))
        Finally
            Dim diario As New DiarioContable
            diario.Delete(diario.Filter(f))
        End Try
    End Sub

    ''' <summary>
    ''' A cash movement of the shop CAJ019 (whose cash goes to its till's bank BP019) entered in
    ''' frmSalidaMovCaja as TPVGV's configuration opens it, and its Aceptar answered Yes: the simulation
    ''' (CISIMUCONT, opened with the dialog's DataInfoConta as the configuration opens it) debits the
    ''' movement's account and credits the till's; its Aceptar writes the entry and leaves the movement
    ''' posted (templates CJA073, db/app/seed/70_073_ContabilizacionCaja.sql).
    ''' </summary>
    <Test()> Public Sub UnMovimientoDeCajaSeContabilizaContraLaCaja()
        Dim frm As New Cyrinex.Expertis.Application.ERP.ControlCaja.frmSalidaMovCaja
        frm.IDTPV = "C019"
        frm.IDCentroGestion = "CAJ019"
        frm.IDOperario = "VEN086"
        frm.DescOperario = "Vendedora de la tienda"
        frm.Fecha = Today
        Dim id As Integer
        Dim f As New Filter
        Try
            frm.Show()
            System.Windows.Forms.Application.DoEvents()
            Dim grid As Cyrinex.Expertis.Engine.UI.Grid = Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.Grid)(frm, "GrdMovCaja")
            ' A row as the grid adds it: its defaults and the id its AddingRecord takes.
            Dim dt As DataTable = CType(grid.DataSource, DataTable)
            Dim r As DataRow = dt.NewRow()
            id = Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of Object, Integer)(AddressOf DiarioCaja.ObtenerIDDiarioCaja, Nothing)
            For Each c As String In New String() {"IDOperario", "FechaApunte", "IDTipoMovimiento", "IDCentroGestion", "IDTPV", "IDBancoPropio", "Contabilizado"}
                r(c) = grid.RootTable.Columns(c).DefaultValue
            Next
            r("IDDiarioCaja") = id
            r("DescApunte") = "Compra de sellos"
            r("IDCContable") = "629000019"
            r("ImporteA") = 7.5
            dt.Rows.Add(r)
            Dim textos As List(Of String) = Pantallas.Responder(Sub() Pantallas.Campo(Of System.Windows.Forms.Button)(frm, "BtnAceptar").PerformClick(), System.Windows.Forms.DialogResult.Yes)
            CollectionAssert.AreEqual({"¿Desea contabilizar los movimientos seleccionados?"}, textos)
            Assert.AreEqual(System.Windows.Forms.DialogResult.OK, frm.DialogResult)
            textos = Pantallas.Responder(Sub() Cyrinex.Expertis.Engine.UI.ExpertisApp.OpenForm("CISIMUCont", Nothing, frm.DataInfoConta, Nothing))
            CollectionAssert.IsEmpty(textos)
            Dim simulacion As Cyrinex.Expertis.Engine.UI.FormBase = Pantallas.Abierto(Of Cyrinex.Expertis.Engine.UI.FormBase)("CISIMUCONT")
            Dim asiento As Func(Of DataTable, String()) = Function(d) (From a As DataRow In d.Rows
                                                                       Select CStr(a("IDCContable") & " " & a("DH") & " " & CDbl(a("ImpApunteA")))).ToArray()
            CollectionAssert.AreEquivalent({"629000019 D 7.5", "570000019 H -7.5"}, asiento(Pantallas.Datos(Pantallas.Campo(Of Janus.Windows.GridEX.GridEX)(simulacion, "Grid"))))
            textos = Pantallas.Responder(Sub() Pantallas.Comando(simulacion, "Aceptar"), System.Windows.Forms.DialogResult.OK)
            CollectionAssert.IsEmpty(textos)
            f.Add(New NumberFilterItem("IDDocumento", id))
            f.Add(New NumberFilterItem("IDTipoApunte", CInt(enumDiarioTipoApunte.ApunteCaja)))
            CollectionAssert.AreEquivalent({"629000019 D 7.5", "570000019 H -7.5"}, asiento(New DiarioContable().Filter(f)))
            Assert.AreEqual(CInt(enumContabilizado.Contabilizado), CInt(New DiarioCaja().SelOnPrimaryKey(id).Rows(0)("Contabilizado")))
        Finally
            frm.Close()
            Pantallas.Cerrar()
            If f.Count > 0 Then
                Dim diario As New DiarioContable
                diario.Delete(diario.Filter(f))
            End If
            Dim caja As New DiarioCaja
            Dim dc As DataTable = caja.SelOnPrimaryKey(id)
            If dc.Rows.Count > 0 Then caja.Delete(dc)
        End Try
    End Sub

End Class
