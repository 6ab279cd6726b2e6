' 056 SimulacionTesoreria: the treasury simulation opened from its menu item (Tesorería > Previsión):
' the own banks' balances, the pending collections and payments and the periodic ones over the
' next weeks with their running balance, filtered on screen; the screens adjusting the pending
' collections and payments; the rules underneath (Negocio's SimulacionTesoreria): the kinds of
' document each option brings and the ageing of the reports.
<TestFixture()> Public Class SimulacionTesoreriaTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Ayudas.Cerrar()
    End Sub

    Private Shared Function Simular(ByVal facturas As Boolean, ByVal albaranes As Boolean, ByVal pedidos As Boolean) As DataTable
        Dim datos As New SimulacionTesoreria.DataSimulTes(Today, Today.AddDays(20), New Date(Today.Year - 1, 1, 1), True, facturas, albaranes, pedidos, False, False)
        Return ExpertisApp.ExecuteTask(Of SimulacionTesoreria.DataSimulTes, DataTable)(AddressOf SimulacionTesoreria.SimulacionTesoreria, datos)
    End Function

    Private Shared Function Importe(ByVal dt As DataTable, ByVal tipo As enumSimulacionTesoreria, ByVal origen As String) As Double
        Dim filas() As DataRow = dt.Select("EnumTipoDocumento = " & CInt(tipo) & " AND " & origen)
        Assert.AreEqual(1, filas.Length, origen)
        Return CDbl(filas(0)("Importe"))
    End Function

    <Test()> Public Sub CISimulacionTesoreriaCalculaYFiltraLaSimulacion()
        Dim form As Cyrinex.Expertis.Application.ERP.SimulacionTesoreria.CISimulacionTesoreria = DirectCast(Ayudas.Abrir("CISIMULTES"), Cyrinex.Expertis.Application.ERP.SimulacionTesoreria.CISimulacionTesoreria)
        form.cbxFechaDesdePS.Value = Today
        form.cbxFechaHastaPS.Value = Today.AddDays(20)
        form.cbxValidezPS.Value = Today.AddYears(-1)
        form.chkBancosPropiosPS.Checked = True
        form.chkFacturasPS.Checked = False
        form.chkAlbaranesPS.Checked = False
        form.chkPedidosPS.Checked = False
        Assert.IsEmpty(Ayudas.Accion(form, "Calcular Simulación", Function(t As String) DialogResult.OK))
        Dim dt As DataTable = form.mdtSimulacion
        ' The banks' balances and the pending items: overdue ones expected today.
        Assert.AreEqual(1500.0, Importe(dt, enumSimulacionTesoreria.BancoPropio, "IDBancoPropio = 'BPTES1'"))
        Assert.AreEqual(300.0, Importe(dt, enumSimulacionTesoreria.Cobro, "IDOrigen = 1450101"))
        Assert.AreEqual(Today, CDate(dt.Select("IDOrigen = 1450101")(0)("Fecha")))
        Assert.AreEqual(-150.0, Importe(dt, enumSimulacionTesoreria.Pago, "IDOrigen = 600011"))
        ' The running balance shown ends on the sum of every amount.
        Dim vista As DataView = DirectCast(form.jngSimulacion.DataSource, DataView)
        Assert.AreEqual(CDbl(dt.Compute("SUM(Importe)", Nothing)), CDbl(vista(vista.Count - 1)("Acumulado")), 0.001)
        ' The pending collections' situation is described.
        Assert.AreEqual("Pendiente", dt.Select("IDOrigen = 1450101")(0)("DescSituacion"))

        ' Leaving the payments out: the running balance runs without them.
        form.chkPagos.Checked = False
        Ayudas.SinMensajes(Sub() form.ConsultaInteractivaSimulacion())
        Dim sinPagos() As DataRow = dt.Select("EnumTipoDocumento <> " & CInt(enumSimulacionTesoreria.Pago), "Fecha")
        Dim total As Double = sinPagos.Sum(Function(r) CDbl(r("Importe")))
        Assert.AreEqual(total, CDbl(sinPagos.Last()("Acumulado")), 0.001)
    End Sub

    ''' <summary>
    ''' With a sales check left out and both a collection type and a payment type chosen, rows of
    ''' either side stay: the collection of that type and the payment of that type.
    ''' </summary>
    <Test()> Public Sub LosTiposDeCobroYDePagoDejanVerAmbosLados()
        Dim form As Cyrinex.Expertis.Application.ERP.SimulacionTesoreria.CISimulacionTesoreria = DirectCast(Ayudas.Abrir("CISIMULTES"), Cyrinex.Expertis.Application.ERP.SimulacionTesoreria.CISimulacionTesoreria)
        form.cbxFechaDesdePS.Value = Today
        form.cbxFechaHastaPS.Value = Today.AddDays(20)
        form.cbxValidezPS.Value = Today.AddYears(-1)
        form.chkFacturasPS.Checked = False
        form.chkAlbaranesPS.Checked = False
        form.chkPedidosPS.Checked = False
        Assert.IsEmpty(Ayudas.Accion(form, "Calcular Simulación", Function(t As String) DialogResult.OK))
        Dim dt As DataTable = form.mdtSimulacion
        form.chkPedidosV.Checked = False
        Ayudas.SinMensajes(Sub()
                               form.advTipoCobro.Value = dt.Select("IDOrigen = 1450101")(0)("IDTipoCobroPago")
                               form.advTipoPago.Value = dt.Select("IDOrigen = 600011")(0)("IDTipoCobroPago")
                               form.ConsultaInteractivaSimulacion()
                           End Sub)
        Dim vista As DataTable = DirectCast(form.jngSimulacion.DataSource, DataView).ToTable()
        Assert.AreEqual(1, vista.Select("IDOrigen = 1450101 AND EnumTipoDocumento = " & CInt(enumSimulacionTesoreria.Cobro)).Length)
        Assert.AreEqual(1, vista.Select("IDOrigen = 600011 AND EnumTipoDocumento = " & CInt(enumSimulacionTesoreria.Pago)).Length)
    End Sub

    <Test()> Public Sub CIAjustarCobrosMuestraYCambiaElTipoDeUnCobro()
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("CIAJUSTARCOBROS"), CIMnto)
        Dim c As New Cobro
        Try
            Ayudas.SinMensajes(Sub() form.Execute())
            Dim i As Integer = Ayudas.Fila(form.Grid, "IDCobro", "1450101")
            Assert.AreEqual("Recibo", CStr(form.Grid.GetRow(i).Cells("DescTipo").Value))
            DirectCast(form.Grid.DataSource, DataTable).Select("IDCobro = 1450101")(0)("IdTipoCobro") = 2
            Ayudas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual(2, CInt(c.SelOnPrimaryKey(1450101).Rows(0)("IDTipoCobro")))
        Finally
            Dim dt As DataTable = c.SelOnPrimaryKey(1450101)
            dt.Rows(0)("IDTipoCobro") = 1
            c.Update(dt)
        End Try
    End Sub

    <Test()> Public Sub CIAjustarPagosMuestraLosPagosPendientes()
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("CIAJUSTARPAGOS"), CIMnto)
        Ayudas.SinMensajes(Sub() form.Execute())
        Dim i As Integer = Ayudas.Fila(form.Grid, "IDPago", "600011")
        Assert.AreEqual(150.0, CDbl(form.Grid.GetRow(i).Cells("ImpVencimientoA").Value))
    End Sub

    <Test()> Public Sub LasOpcionesTraenSusDocumentosYLosPeriodicos()
        Dim sin As DataTable = Simular(False, False, False)
        Dim con As DataTable = Simular(True, False, False)
        ' The invoices of last year not posted come in only with the invoices' option: the
        ' customer's 3630 and 2420, the French customer's 2000, the supplier's -1210.
        Dim facturas As Integer = CInt(enumSimulacionTesoreria.FVNoContabilizada)
        Assert.AreEqual(0, sin.Select("EnumTipoDocumento = " & facturas).Length)
        Assert.AreEqual(8050.0, CDbl(con.Compute("SUM(Importe)", "EnumTipoDocumento = " & facturas & " AND IDOrigen IN (1040001, 1040002, 1040003)")), 0.001)
        Assert.AreEqual(-1210.0, CDbl(con.Compute("SUM(Importe)", "EnumTipoDocumento = " & CInt(enumSimulacionTesoreria.FCNoContabilizada) & " AND IDOrigen = 1040011")), 0.001)
        ' The monthly rent (on the 15th, from BPTES1) once for each 15th of the 20 days.
        Dim quinces As Integer = (From d In Enumerable.Range(0, 21) Where Today.AddDays(d).Day = 15 AndAlso Today.AddDays(d) >= New Date(Today.Year, 1, 15)).Count()
        Dim alquiler() As DataRow = sin.Select("EnumTipoDocumento = " & CInt(enumSimulacionTesoreria.PagoPeriodico))
        Assert.AreEqual(quinces, alquiler.Length)
        For Each r As DataRow In alquiler
            Assert.AreEqual(-1000.0, CDbl(r("Importe")))
            Assert.AreEqual(15, CDate(r("Fecha")).Day)
            Assert.AreEqual("BPTES1", r("IDBancoPropio"))
        Next
    End Sub

    <Test()> Public Sub ElInformeReparteLosCobrosPorPeriodos()
        ' The screen's filter reaches the report: the periodic collections left out.
        Dim filtro As New Filter
        filtro.Add(New NumberFilterItem("EnumTipoDocumento", FilterOperator.NotEqual, CInt(enumSimulacionTesoreria.CobroPeriodico)))
        Dim datos As New SimulacionTesoreria.DatosInformeTes(Today, Today.AddDays(20), Today.AddYears(-1), True, False, False, False, False, False, filtro, 2, 4, 10, 15, 1)
        Dim dt As DataTable = ExpertisApp.ExecuteTask(Of SimulacionTesoreria.DatosInformeTes, DataTable)(AddressOf SimulacionTesoreria.DatosInforme, datos)
        ' TES347: 300 overdue (expected today: up to 2 days), 250 in 3 days (up to 4), 400 in 5 (up to 10).
        Dim cliente As DataRow = dt.Select("IDClienteProveedor = 'TES347'")(0)
        Assert.AreEqual(300.0, CDbl(cliente("Periodo1")), 0.001)
        Assert.AreEqual(250.0, CDbl(cliente("Periodo2")), 0.001)
        Assert.AreEqual(400.0, CDbl(cliente("Periodo3")), 0.001)
        Assert.AreEqual(950.0, CDbl(cliente("Total")), 0.001)
        ' The payments are not in the collections' report.
        Assert.AreEqual(0, dt.Select("IDClienteProveedor = 'TESPRV'").Length)
    End Sub

End Class
