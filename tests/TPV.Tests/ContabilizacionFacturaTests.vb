Imports Cyrinex.Expertis.Business.Financiero

' 019 ControlCaja with 073's sales invoice posting: the invoice the till makes of its sales is posted
' as it is made, on the accounts of the seeded templates FV073
' (db/app/seed/70_073_ContabilizacionFacturas.sql).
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

End Class
