' 145 BancosPropios: the own banks and their masters opened from their menu items (Tesorería >
' Bancos, Tesorería > Avales): each shows its seeded rows and saves one through its own business
' object; then the own bank's position (availability: ledger balance, limit, pending charges and
' credits) and the yield of its balance over a period.
<TestFixture()> Public Class BancosPropiosTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Ayudas.Cerrar()
    End Sub

    ''' <summary>
    ''' A grid maintenance: the seeded key shows in the grid; a new row with the values given is
    ''' saved through the form and read back through the business object, then removed.
    ''' </summary>
    Private Shared Sub GuardarEnRejilla(ByVal [alias] As String, ByVal bo As BusinessHelper, ByVal clave As String, ByVal sembrado As String, ByVal ParamArray valores() As Object)
        Dim form As GridMnto = DirectCast(Ayudas.Abrir([alias]), GridMnto)
        CollectionAssert.Contains(Ayudas.Columna(form.Grid, clave), sembrado)
        Dim dt As DataTable = DirectCast(form.Grid.DataSource, DataTable)
        Dim dr As DataRow = dt.NewRow()
        For i As Integer = 0 To valores.Length - 1 Step 2
            dr(CStr(valores(i))) = valores(i + 1)
        Next
        dt.Rows.Add(dr)
        Ayudas.SinMensajes(Sub() form.UpdateData())
        Dim f As New Filter
        f.Add(New StringFilterItem(CStr(valores(2)), CStr(valores(3))))
        Dim guardado As DataTable = bo.Filter(f)
        Try
            Assert.AreEqual(1, guardado.Rows.Count, [alias])
            Assert.AreEqual(CStr(valores(3)), CStr(guardado.Rows(0)(CStr(valores(2)))))
        Finally
            bo.Delete(guardado)
        End Try
    End Sub

    <Test()> Public Sub MntoBancosGuardaUnBanco()
        GuardarEnRejilla("MNTOBANCOS", New Banco, "IDBanco", "0049", "IDBanco", "9999", "DescBanco", "Banco nuevo TES")
    End Sub

    <Test()> Public Sub MntoClaseAvalGuardaUnaClase()
        GuardarEnRejilla("MNTOCLASEAVAL", New ClaseAval, "IDAvalClase", "PROV", "IDAvalClase", "TMP", "DescAvalClase", "Clase nueva TES")
    End Sub

    <Test()> Public Sub MntoEstadoAvalGuardaUnEstado()
        GuardarEnRejilla("MNTOESTADOAVAL", New EstadoAval, "IDAvalEstado", "VIG", "IDAvalEstado", "TMP", "DescAvalEstado", "Estado nuevo TES")
    End Sub

    <Test()> Public Sub MntoModeloFactoringGuardaUnModelo()
        GuardarEnRejilla("MNTOMODFACTORING", New ModeloFactoring, "Tipo", "FACTES", "Tipo", "FACTMP", "Descripcion", "Modelo nuevo TES")
    End Sub

    ' A saved model's description is changed in the grid: its own row is no duplicate of its code.
    <Test()> Public Sub MntoModeloFactoringCambiaLaDescripcionDeUnModelo()
        Dim form As GridMnto = DirectCast(Ayudas.Abrir("MNTOMODFACTORING"), GridMnto)
        Dim bo As New ModeloFactoring
        Try
            Ayudas.SinMensajes(Sub() Ayudas.Escribir(form.Grid, Ayudas.Fila(form.Grid, "Tipo", "FACTES"), "Descripcion", "Factoring TES cambiado"))
            Ayudas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("Factoring TES cambiado", bo.SelOnPrimaryKey("FACTES").Rows(0)("Descripcion"))
        Finally
            Dim dt As DataTable = bo.SelOnPrimaryKey("FACTES")
            dt.Rows(0)("Descripcion") = "Factoring TES"
            bo.Update(dt)
        End Try
    End Sub

    <Test()> Public Sub MntoConceptosComunesGuardaUnConcepto()
        GuardarEnRejilla("MNTOCONCCOMUNES", New Cyrinex.Expertis.Business.Financiero.CSB43ConceptoComun, "IDConceptoComun", "T1",
                         "IDConceptoComun", "T9", "DescConceptoComun", "Concepto nuevo TES", "IDTipoApunte", 0, "CContableContrapartida", "626000001")
    End Sub

    <Test()> Public Sub MntoConceptosPropiosGuardaUnConcepto()
        GuardarEnRejilla("MNTOCONCPROPIOS", New Cyrinex.Expertis.Business.Financiero.CSB43ConceptoPropio, "IDConceptoPropio", "T01",
                         "IDConceptoPropio", "T99", "DescConceptoPropio", "Concepto propio nuevo TES")
    End Sub

    <Test()> Public Sub MntoFormFinancGuardaLosMetodosDeUnBanco()
        GuardarEnRejilla("MNTOFORMFINANC", New BancoPropioFormFinanc, "IDBancoPropio", "BPTES1",
                         "IDBancoPropio", "BPTES2", "fCalculoCuota", "Cuota creciente")
    End Sub

    <Test()> Public Sub MntoAvalProveedorGuardaUnAval()
        GuardarEnRejilla("MNTOAVALPROV", New AvalProveedor, "Importe", "1200",
                         "IDProveedor", "TESPRV", "Importe", 800, "IDEstado", 0)
    End Sub

    <Test()> Public Sub MntoBancosPropiosMuestraElBancoYSuDisponibilidad()
        Dim form As SimpleMnto = DirectCast(Ayudas.Abrir("MNTOBANCP"), SimpleMnto)
        Dim bp As New BancoPropio
        Try
            Ayudas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {"BPTES1"}))
            Application.DoEvents()
            Assert.AreEqual("Banco Propio TES 1", form.CurrentRow("DescBancoPropio"))
            ' Its availability: 2000 - 500 in its account, 1000 of its own limit and 5000 of its
            ' policy, 200 to pay and 300 to collect due up to today.
            Assert.AreEqual(1500.0, CDbl(Ayudas.Control(Of NumericTextBox)(form, "ntbSaldoCtble").Value))
            Assert.AreEqual(6000.0, CDbl(Ayudas.Control(Of NumericTextBox)(form, "ntbLimiteCred").Value))
            Assert.AreEqual(200.0, CDbl(Ayudas.Control(Of NumericTextBox)(form, "ntbCargosPend").Value))
            Assert.AreEqual(300.0, CDbl(Ayudas.Control(Of NumericTextBox)(form, "ntbAbonosPend").Value))
            Assert.AreEqual(7300.0, CDbl(Ayudas.Control(Of NumericTextBox)(form, "ntbDisponibleHoy").Value))

            form.CurrentRow("PersonaContacto") = "Luis Tesorero"
            Ayudas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("Luis Tesorero", bp.SelOnPrimaryKey("BPTES1").Rows(0)("PersonaContacto"))
        Finally
            Dim dt As DataTable = bp.SelOnPrimaryKey("BPTES1")
            dt.Rows(0)("PersonaContacto") = DBNull.Value
            bp.Update(dt)
        End Try
    End Sub

    <Test()> Public Sub MntoPolizaCreditoGuardaUnaPoliza()
        Dim form As SimpleMnto = DirectCast(Ayudas.Abrir("MNTOPOLCRED"), SimpleMnto)
        Dim p As New PolizaCredito
        Try
            Ayudas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {1450201}))
            Application.DoEvents()
            Assert.AreEqual("BPTES1", form.CurrentRow("IDBancoPropio"))
            form.CurrentRow("LimitePoliza") = 7000
            Ayudas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual(7000.0, CDbl(p.SelOnPrimaryKey(1450201).Rows(0)("LimitePoliza")))
        Finally
            Dim dt As DataTable = p.SelOnPrimaryKey(1450201)
            dt.Rows(0)("LimitePoliza") = 5000
            p.Update(dt)
        End Try
    End Sub

    <Test()> Public Sub CIPolizaCreditoListaLasPolizasDelBanco()
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("CIPOLCRED"), CIMnto)
        Ayudas.Control(Of AdvSearch)(form, "AdvIDBanco").Text = "BPTES1"
        Ayudas.SinMensajes(Sub() form.Execute())
        Assert.AreEqual(New String() {"1450201"}, Ayudas.Columna(form.Grid, "IDPolizaCredito").ToArray())
    End Sub

    <Test()> Public Sub MntoLineaAvalMuestraSusAvalesYGuardaLaLinea()
        Dim form As SimpleMnto = DirectCast(Ayudas.Abrir("MNTOLINEAAVAL"), SimpleMnto)
        Dim l As New LineaAvalCabecera
        Try
            Ayudas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {1450301}))
            Application.DoEvents()
            Assert.AreEqual("AV-TES-1", form.CurrentRow("NumAval"))
            Dim avales As Grid = Ayudas.Control(Of Grid)(form, "GridAvalLinea")
            Assert.AreEqual(New String() {"Provisional"}, Ayudas.Columna(avales, "DescAvalClase").ToArray())
            form.CurrentRow("ImpAval") = 12000
            Ayudas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual(12000.0, CDbl(l.SelOnPrimaryKey(1450301).Rows(0)("ImpAval")))
        Finally
            Dim dt As DataTable = l.SelOnPrimaryKey(1450301)
            dt.Rows(0)("ImpAval") = 10000
            l.Update(dt)
        End Try
    End Sub

    <Test()> Public Sub RendimientosCalculaElRendimientoDelSaldo()
        Dim form As SimpleMnto = DirectCast(Ayudas.Abrir("RENDIMIENTOS"), SimpleMnto)
        Ayudas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {"BPTES1"}))
        Application.DoEvents()
        Dim inicio As Date = New Date(Today.Year, 1, 1)
        Ayudas.Valor(form, "clbFechaDesde", inicio)
        Ayudas.Valor(form, "clbFechaHasta", inicio.AddDays(20))
        Ayudas.SinMensajes(Sub() Ayudas.Control(Of Cyrinex.Expertis.Engine.UI.Button)(form, "btnCalcular").PerformClick())
        Dim dt As DataTable = DirectCast(Ayudas.Control(Of Grid)(form, "grxRendimiento").DataSource, DataTable)
        ' 10 days on 2000 and 10 days on 1500 at 3.65 %: 2 and 1.5.
        Assert.AreEqual(2, dt.Rows.Count)
        Assert.AreEqual(2000.0, CDbl(dt.Rows(0)("Saldo")))
        Assert.AreEqual(10, CInt(dt.Rows(0)("Dias")))
        Assert.AreEqual(2.0, CDbl(dt.Rows(0)("Rendimiento")))
        Assert.AreEqual(1500.0, CDbl(dt.Rows(1)("Saldo")))
        Assert.AreEqual(1.5, CDbl(dt.Rows(1)("Rendimiento")))
    End Sub

    <Test()> Public Sub ElRendimientoSigueLosCambiosDeInteres()
        Dim r As New BancoPropioRendimiento
        Dim inicio As Date = New Date(Today.Year, 1, 1)
        Dim dt As DataTable = r.AddNew()
        Dim dr As DataRow = dt.NewRow()
        dr("IDBancoPropio") = "BPTES1" : dr("FechaDesde") = inicio.AddDays(5) : dr("Interes") = 7.3
        dt.Rows.Add(dr)
        r.Update(dt)
        Try
            Dim datos As New BancoPropioRendimiento.DatosCalcRend With {.IDBancoPropio = "BPTES1", .FechaDesde = inicio, .FechaHasta = inicio.AddDays(10)}
            Dim res As DataTable = ExpertisApp.ExecuteTask(Of BancoPropioRendimiento.DatosCalcRend, DataTable)(AddressOf BancoPropioRendimiento.CalcularRendimiento, datos)
            ' 5 days at 3.65 % and 5 at 7.3 % on 2000: 1 and 2.
            Assert.AreEqual(New Double() {1.0, 2.0}, (From x As DataRow In res.Rows Select CDbl(x("Rendimiento"))).ToArray())
            ' No bank: nothing to compute.
            datos.IDBancoPropio = String.Empty
            Assert.AreEqual(0, ExpertisApp.ExecuteTask(Of BancoPropioRendimiento.DatosCalcRend, DataTable)(AddressOf BancoPropioRendimiento.CalcularRendimiento, datos).Rows.Count)
        Finally
            r.Delete(r.SelOnPrimaryKey("BPTES1", inicio.AddDays(5)))
        End Try
    End Sub

    <Test()> Public Sub LaDisponibilidadSinCuentaNiPendientesEsSoloElLimite()
        Dim datos As New BancoPropio.DatosGetDispenBancos With {.IDBancoPropio = "BPTES2", .CContable = String.Empty}
        Dim dt As DataTable = ExpertisApp.ExecuteTask(Of BancoPropio.DatosGetDispenBancos, DataTable)(AddressOf BancoPropio.GetDispenBancos, datos)
        Assert.AreEqual(0.0, CDbl(dt.Rows(0)("SaldoContable")))
        Assert.AreEqual(0.0, CDbl(dt.Rows(0)("CargosPendientes")))
        Assert.AreEqual(0.0, CDbl(dt.Rows(0)("DisponibleHoy")))
        ' With its account: the 700 of its entry.
        datos.CContable = "572000002"
        dt = ExpertisApp.ExecuteTask(Of BancoPropio.DatosGetDispenBancos, DataTable)(AddressOf BancoPropio.GetDispenBancos, datos)
        Assert.AreEqual(700.0, CDbl(dt.Rows(0)("DisponibleHoy")))
    End Sub

End Class
