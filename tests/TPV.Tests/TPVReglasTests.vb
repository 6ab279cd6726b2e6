' The rules the till's jobs rest on (086 TPV), run as the till runs them: the totals, what was paid
' and the change of a sale; undoing a paid sale; vouchers and their balance; closing the till with
' its cash difference; the counter that numbers a ticket.
<TestFixture()> Public Class TPVReglasTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <Test()> Public Sub LosTotalesDeUnaVentaDanLoCobradoYElCambio()
        Dim id As Integer = Ventas.Nueva()
        Ventas.Pago(id, "EF086", 32.4, 50)
        Ventas.Pago(id, "TJ086", 10, 0)

        Dim t As NegTPV.General.DataTotalesControlCaja = New DataEngine().ExecuteTask(GetType(NegTPV.General), "CalcularTotalesControlCaja", id)
        Assert.AreEqual(42.4, t.Total, 0.001, "the ticket's total: every payment")
        Assert.AreEqual(60, t.Cobrado, 0.001, "the cash handed over and the card's amount")
        Assert.AreEqual(17.6, t.Devolver, 0.001, "the change")
        Assert.IsTrue(t.Actualizar)

        Dim pagos As DataTable = New NegTPV.AlbaranVentaFormaPago().Filter(New NumberFilterItem("IDAlbaran", id))
        Assert.AreEqual(2, pagos.Rows.Count)
        Assert.AreEqual(32.4, CDbl(pagos.Select("IDFormaPago = 'EF086'")(0)("ImporteA")), 0.001, "the amount in the company's currency")
    End Sub

    <Test()> Public Sub DeshacerUnaVentaPagadaQuitaSusPagosYSusValesYLaDejaAparcada()
        Dim vale As String = Vales.Emitir(30)
        Dim id As Integer = Ventas.Nueva()
        Ventas.Pago(id, "EF086", 5, 5)
        Ventas.Pago(id, "TJ086", 12, 0, vale)
        Vales.Gastar(vale, id, 12)

        Dim ok As Boolean = New DataEngine().ExecuteTask(GetType(NegTPV.AlbaranVentaFormaPago), "DeshacerPago", id)
        Assert.IsTrue(ok)
        Assert.AreEqual(0, New NegTPV.AlbaranVentaFormaPago().Filter(New NumberFilterItem("IDAlbaran", id)).Rows.Count)
        Assert.AreEqual(0, New NegTPV.TPVVale().Filter(New NumberFilterItem("IDAlbaran", id)).Rows.Count, "the voucher's use by this sale")
        Assert.IsTrue(CBool(New AlbaranVentaCabecera().SelOnPrimaryKey(id).Rows(0)("Aparcado")))
        Assert.AreEqual(30, Vales.Saldo(vale), 0.001, "the voucher has its whole amount again")
    End Sub

    <Test()> Public Sub UnaVentaDeUnArqueoHechoNoSePuedeDeshacer()
        Dim id As Integer = Ventas.Nueva()
        Ventas.Pago(id, "EF086", 8, 10)
        Dim cab As New AlbaranVentaCabecera
        Dim dt As DataTable = cab.SelOnPrimaryKey(id)
        dt.Rows(0)("Arqueo") = True
        cab.Update(dt)

        Dim ex As Exception = Assert.Catch(Sub() Call New DataEngine().ExecuteTask(GetType(NegTPV.AlbaranVentaFormaPago), "DeshacerPago", id))
        StringAssert.Contains("No se puede deshacer la venta", ex.GetBaseException().Message)
        Assert.AreEqual(1, New NegTPV.AlbaranVentaFormaPago().Filter(New NumberFilterItem("IDAlbaran", id)).Rows.Count)
    End Sub

    <Test()> Public Sub ElSaldoDeUnValeEsSuImporteMenosLoGastadoYSeSaldaElUltimoUso()
        Dim vale As String = Vales.Emitir(50)
        StringAssert.StartsWith("V-", vale, "numbered by the vouchers' counter")
        Assert.AreEqual(50, Vales.Saldo(vale), 0.001)

        Dim v1 As Integer = Ventas.Nueva()
        Vales.Gastar(vale, v1, 20)
        Dim v2 As Integer = Ventas.Nueva()
        Vales.Gastar(vale, v2, 10.25)
        Assert.AreEqual(19.75, Vales.Saldo(vale), 0.001)

        Call New DataEngine().ExecuteTask(GetType(NegTPV.TPVVale), "SaldarTarjetaVale", vale)
        Dim usos As DataTable = New NegTPV.TPVVale().Filter(New StringFilterItem("IDVale", vale))
        Assert.IsTrue(CBool(usos.Select("IDAlbaran = " & v2)(0)("Saldado")), "the newest use is marked settled")
        Assert.IsFalse(CBool(usos.Select("IDAlbaran = 0")(0)("Saldado")))
    End Sub

    <Test()> Public Sub CerrarLaCajaGuardaLoContadoYLaDiferenciaConLoEsperado()
        Dim caja As New NegTPV.TPVCaja
        Dim sesion As DataTable = caja.AddNew()
        Dim s As DataRow = sesion.NewRow()
        s("ID") = 990860 : s("IDTPV") = "C086" : s("IDCentroGestion") = "TPV086" : s("Fecha") = Date.Today : s("HoraDesde") = Date.Now : s("SaldoInicial") = 100
        sesion.Rows.Add(s)
        sesion = caja.Update(sesion)
        Dim idCierre As Integer = CInt(sesion.Rows(0)("ID"))
        Dim venta As Integer
        Try
            Assert.IsFalse(CBool(New DataEngine().ExecuteTask(GetType(NegTPV.TPVCaja), "ComprobarSaldoFinal", New NegTPV.TPVCaja.DataComprobarSaldoFinal("C086", Date.Today, idCierre))))

            ' 350 taken in cash and 60 by card; the session's cash journal (seeded) puts 80 in the till and pays 40 out.
            venta = Ventas.Nueva(idCierre)
            Ventas.Pago(venta, "EF086", 350, 400)
            Ventas.Pago(venta, "TJ086", 60, 0)

            Dim datos As DataTable = caja.SelOnPrimaryKey(idCierre)
            datos.Rows(0)("SaldoFinal") = 500
            datos.Rows(0)("HoraHasta") = Date.Now
            Dim contado As DataTable = New NegTPV.TPVCajaMoneda().AddNew()
            For Each m As Object() In New Object()() {New Object() {990862, 20, 100}, New Object() {990863, 20, 400}}
                Dim r As DataRow = contado.NewRow()
                r("IDMonedaUnidad") = m(0) : r("Cantidad") = m(1) : r("Importe") = m(2)
                contado.Rows.Add(r)
            Next
            Call New DataEngine().ExecuteTask(GetType(NegTPV.TPVCaja), "CierreCajaTPV", New NegTPV.TPVCaja.DataCierreCajaTPV(datos, contado))

            Dim cerrada As DataRow = caja.SelOnPrimaryKey(idCierre).Rows(0)
            Assert.AreEqual(10, CDbl(cerrada("DiferenciaCaja")), 0.001, "500 - (100 + 350 + 80 - 40)")
            Assert.AreEqual(2, New NegTPV.TPVCajaMoneda().Filter(New NumberFilterItem("ID", idCierre)).Rows.Count)
            Assert.IsTrue(CBool(New DataEngine().ExecuteTask(GetType(NegTPV.TPVCaja), "ComprobarSaldoFinal", New NegTPV.TPVCaja.DataComprobarSaldoFinal("C086", Date.Today, idCierre))), "the session is closed")
        Finally
            Dim cm As New NegTPV.TPVCajaMoneda
            cm.Delete(cm.Filter(New NumberFilterItem("ID", idCierre)))
            caja.Delete(caja.SelOnPrimaryKey(idCierre))
            Dim fp As New NegTPV.AlbaranVentaFormaPago
            fp.Delete(fp.Filter(New NumberFilterItem("IDAlbaran", venta)))
            Dim cab As New AlbaranVentaCabecera
            cab.Delete(cab.SelOnPrimaryKey(venta))
        End Try
    End Sub

    <Test()> Public Sub ElTicketToma_ElContadorDelVendedorYLaFacturaElDelCentro()
        Dim cab As New AlbaranVentaCabecera
        Dim dt As DataTable = cab.AddNew()
        Dim r As DataRow = dt.NewRow()
        r("IDCentroGestion") = "TPV086" : r("IDVendedorTPV") = "VEN086" : r("Ticket") = True
        dt.Rows.Add(r)
        Dim brd As New BusinessRuleData("Ticket", True, New DataRowPropertyAccessor(r), Nothing)
        Call New DataEngine().ExecuteTask(GetType(AlbaranVentaCabecera), "AsignarContadorTPV", brd)
        Assert.AreEqual("TKV086", r("IDContador"), "the seller's ticket counter")
        StringAssert.StartsWith("TV-", CStr(r("NAlbaran")))

        r("IDVendedorTPV") = DBNull.Value
        brd = New BusinessRuleData("Ticket", False, New DataRowPropertyAccessor(r), Nothing)
        Call New DataEngine().ExecuteTask(GetType(AlbaranVentaCabecera), "AsignarContadorTPV", brd)
        Assert.AreEqual("FS086", r("IDContador"), "an invoice takes the centre's invoice counter")
        StringAssert.StartsWith("FS-", CStr(r("NAlbaran")))
    End Sub

    ''' <summary>
    ''' A voucher for a sale of a centre that names no voucher counter takes its code from the default
    ''' counter of the vouchers (VL086, "V-").
    ''' </summary>
    <Test()> Public Sub UnValeDeUnCentroSinContadorDeValesTomaElContadorPredeterminado()
        Dim cg As New CentroGestion
        Dim centro As DataTable = cg.SelOnPrimaryKey("TPV086")
        centro.Rows(0)("IDContadorVale") = DBNull.Value
        cg.Update(centro)
        Try
            Dim id As Integer = Ventas.Nueva()
            Dim v As New NegTPV.TPVVale
            Dim dt As DataTable = v.AddNew()
            Dim r As DataRow = dt.NewRow()
            r("IDAlbaran") = id : r("Importe") = 10 : r("FechaCaducidad") = Date.Today.AddMonths(6) : r("Saldado") = False
            dt.Rows.Add(r)
            v.Update(dt)
            StringAssert.StartsWith("V-", CStr(v.Filter(New NumberFilterItem("IDAlbaran", id)).Rows(0)("IDVale")))
        Finally
            centro = cg.SelOnPrimaryKey("TPV086")
            centro.Rows(0)("IDContadorVale") = "VL086"
            cg.Update(centro)
        End Try
    End Sub

    ''' <summary>Creating receipts from no transfer requests creates none and says so.</summary>
    <Test()> Public Sub CrearRecepcionesSinSolicitudesDevuelveUnResultadoVacio()
        Dim data As New NegTPV.RecepcionTransferenciaCabecera.DataCrearAlbTrans(New DataTable, String.Empty)
        Dim r As NegTPV.RecepcionTransferenciaUpdateData = New DataEngine().ExecuteTask(GetType(NegTPV.RecepcionTransferenciaCabecera), "CrearRecepcionTransferencia", data)
        Assert.IsNotNull(r)
        Assert.AreEqual(0, r.IDAlbaranTransferencia.Length)
    End Sub

    ''' <summary>
    ''' A saved receipt line moved to another request line gives its quantity back to the request line
    ''' it leaves (which goes back to pending); the other one keeps what it had.
    ''' </summary>
    <Test()> Public Sub CambiarLaSolicitudDeUnaLineaRecibidaDevuelveSuCantidadALaQueDeja()
        Dim sol As New NegTPV.SolicitudTransferenciaLinea
        Dim dtSol As DataTable = sol.AddNew()
        For Each s As Object() In New Object()() {New Object() {990871, 4}, New Object() {990872, 6}}
            Dim rs As DataRow = dtSol.NewRow()
            rs("IdSolicitudLinea") = s(0) : rs("IDSolicitud") = 190201 : rs("IDArticulo") = "CAJ019-LIB" : rs("CantidadSolicitada") = 10
            rs("CantidadRecibida") = s(1) : rs("EstadoLinea") = enumSTLEstadoLinea.Recogida
            dtSol.Rows.Add(rs)
        Next
        sol.Update(dtSol)
        Dim lin As New NegTPV.RecepcionTransferenciaLinea
        Dim dt As DataTable = lin.AddNew()
        Dim r As DataRow = dt.NewRow()
        r("IdAlbaranTransferenciaLinea") = 990873 : r("IdAlbaranTransferencia") = 190301 : r("IdSolicitudLinea") = 990871
        r("IDArticulo") = "CAJ019-LIB" : r("IDAlmacenOrigen") = "V001ALM" : r("IDAlmacenDestino") = "V002ALM" : r("CantidadTransferida") = 4
        dt.Rows.Add(r)
        lin.Update(dt)
        Try
            dt = lin.SelOnPrimaryKey(990873)
            dt.Rows(0)("IdSolicitudLinea") = 990872
            lin.Update(dt)
            Dim dejada As DataRow = sol.SelOnPrimaryKey(990871).Rows(0)
            Assert.AreEqual(0, CDbl(dejada("CantidadRecibida")), 0.001, "the request line left")
            Assert.AreEqual(enumSTLEstadoLinea.Pendiente, CType(dejada("EstadoLinea"), enumSTLEstadoLinea))
            Assert.AreEqual(6, CDbl(sol.SelOnPrimaryKey(990872).Rows(0)("CantidadRecibida")), 0.001, "the request line taken")
        Finally
            lin.Delete(lin.SelOnPrimaryKey(990873))
            sol.Delete(sol.SelOnPrimaryKey(990871)) : sol.Delete(sol.SelOnPrimaryKey(990872))
        End Try
    End Sub

End Class

''' <summary>Sales of the test shop (TPV086) made through their business objects.</summary>
Public NotInheritable Class Ventas

    ''' <summary>A new ticket of the shop's till, in euros, in the session given.</summary>
    Public Shared Function Nueva(Optional ByVal IDCierre As Integer = 0) As Integer
        Dim cab As New AlbaranVentaCabecera
        Dim dt As DataTable = cab.AddNew()
        Dim r As DataRow = dt.NewRow()
        r("IDAlbaran") = New DataEngine().ExecuteTask(GetType(Cyrinex.Expertis.Business.TPV.General), "GetAutonumericTPV", Nothing)
        r("NAlbaran") = "T086-" & r("IDAlbaran")
        r("FechaAlbaran") = Date.Today
        r("IDCliente") = "TPV086CLI"
        r("IDCentroGestion") = "TPV086"
        r("IDTPV") = "C086"
        r("IDMoneda") = "EUR" : r("CambioA") = 1 : r("CambioB") = 1
        r("Ticket") = True
        If IDCierre <> 0 Then r("IDCierre") = IDCierre
        dt.Rows.Add(r)
        cab.Update(dt)
        Return CInt(r("IDAlbaran"))
    End Function

    ''' <summary>A payment of the sale, saved through its business object (which keys it and values it in A and B).</summary>
    Public Shared Sub Pago(ByVal IDAlbaran As Integer, ByVal IDFormaPago As String, ByVal Importe As Double, ByVal Entregado As Double, Optional ByVal IDVale As String = Nothing)
        Dim fp As New Cyrinex.Expertis.Business.TPV.AlbaranVentaFormaPago
        Dim dt As DataTable = fp.AddNew()
        Dim r As DataRow = dt.NewRow()
        r("IDAlbaran") = IDAlbaran : r("IDFormaPago") = IDFormaPago : r("Importe") = Importe : r("Entregado") = Entregado
        If IDVale IsNot Nothing Then r("IDVale") = IDVale
        dt.Rows.Add(r)
        fp.Update(dt)
    End Sub

End Class

''' <summary>Vouchers of the test shop.</summary>
Public NotInheritable Class Vales

    Public Shared Function Emitir(ByVal Importe As Double) As String
        Dim alta As New Cyrinex.Expertis.Business.TPV.TPVVale.DataAltaTPVVale("VL086", Importe, 1, Date.Today.AddMonths(6), "Vale de prueba", False, False)
        Dim vales As List(Of Cyrinex.Expertis.Business.TPV.TPVVale.DataTarValeGen) = New DataEngine().ExecuteTask(GetType(Cyrinex.Expertis.Business.TPV.TPVVale), "GenerarTarjetasVale", alta)
        Return vales(0).IDVale
    End Function

    ''' <summary>A sale spends part of the voucher: one more row of it, with the amount spent.</summary>
    Public Shared Sub Gastar(ByVal IDVale As String, ByVal IDAlbaran As Integer, ByVal Importe As Double)
        Threading.Thread.Sleep(20)
        Dim v As New Cyrinex.Expertis.Business.TPV.TPVVale
        Dim dt As DataTable = v.AddNew()
        Dim r As DataRow = dt.NewRow()
        r("IDVale") = IDVale : r("IDAlbaran") = IDAlbaran : r("Importe") = Importe : r("FechaCaducidad") = Date.Today.AddMonths(6) : r("Saldado") = False
        dt.Rows.Add(r)
        v.Update(dt)
    End Sub

    Public Shared Function Saldo(ByVal IDVale As String) As Double
        Return New DataEngine().ExecuteTask(GetType(Cyrinex.Expertis.Business.TPV.TPVVale), "ObtenerSaldoTarjetaVale", IDVale)
    End Function

End Class
