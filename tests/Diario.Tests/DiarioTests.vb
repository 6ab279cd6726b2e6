' 023 Diario: the journal screens (Contabilidad > Diario, Plan Contable, Consultas, Balances,
' Presupuestos, Conciliación Bancaria, Consolidación) opened from their seeded menu items on the
' seeded year DIA24; then the accounting flow they rest on: a predefined entry simulated and posted,
' the trial balance, the result and groups 8 and 9 regularisations, the renumbering of entries and
' the bank statement header check of the reconciliation.
<TestFixture()> Public Class DiarioTests

    Private Const Ejercicio As String = "DIA24"

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Pantallas.Cerrar()
    End Sub

    Private Shared Function Apuntes(ByVal nAsiento As Integer) As DataTable
        Dim f As New Filter
        f.Add(New StringFilterItem("IDEjercicio", Ejercicio))
        f.Add(New NumberFilterItem("NAsiento", nAsiento))
        Return New DiarioContable().Filter(f, "IDApunte")
    End Function

    Private Shared Sub BorrarAsiento(ByVal nAsiento As Integer)
        Dim bo As New DiarioContable
        bo.Delete(Apuntes(nAsiento))
    End Sub

    ' One test per screen program: it opens from its menu item without a message.
    <TestCase("CIDIARIO"), TestCase("CIDI_ANA"), TestCase("CIDI_EXP"),
     TestCase("CINOTASAS"), TestCase("MASIPRED"), TestCase("MEJERCONT"), TestCase("MPLAN"), TestCase("MCIERRE"),
     TestCase("CIEXTRA"), TestCase("CIEXTRCLI"), TestCase("CIEXTRPROV"), TestCase("MBALPERS"),
     TestCase("MCAMBPATR"), TestCase("MCTASPATR"), TestCase("MESTINGGAS"), TestCase("MPRC"), TestCase("MCENPR"),
     TestCase("MAGRPR"), TestCase("MNTOCONBAN"), TestCase("MLECCSB43"), TestCase("CONBANFECHA"), TestCase("CONBANMASIVA"),
     TestCase("CIDI_CON"), TestCase("CIDI_CONANA"), TestCase("CIDI_ELI")>
    Public Sub ElProgramaAbreDesdeSuMenu(ByVal [alias] As String)
        Dim form As Form = Pantallas.Abrir([alias])
        Assert.IsNotNull(form, [alias])
    End Sub

    ' These queries run as the screen opens (the query screens' first query comes before their Load)
    ' and need a year the menu gives them none of: the screen opens asking for it, and only for it.
    <TestCase("CIREGDIV"), TestCase("CUENTAACU"), TestCase("CICONSOLFACT")>
    Public Sub ElProgramaAbrePidiendoElEjercicio(ByVal [alias] As String)
        Dim form As Form = Nothing
        Dim textos As List(Of String) = Pantallas.Responder(Sub() form = ShellSession.OpenProgram([alias]), DialogResult.OK)
        Assert.IsNotNull(form, [alias])
        Assert.AreEqual(1, textos.Count, String.Join(" | ", textos))
        StringAssert.Contains("Ejercicio", textos(0))
    End Sub

    <Test()> Public Sub ElPlanContableMuestraLasCuentasDelEjercicio()
        Dim plan As DataTable = New PlanContable().Filter(New StringFilterItem("IDEjercicio", Ejercicio))
        ' Its five accounts and the supplier's the reconciliation's payment is posted on (400000001).
        Assert.AreEqual(6, plan.Rows.Count)
        Dim form As Form = Pantallas.Abrir("MPLAN")
        Assert.IsNotNull(form)
    End Sub

    ' The currency regularisation (CIREGDIV) of the year DIV24 in dollars on 2024-06-30: the dollar bank
    ' account (1000 USD booked at 850) is listed at the day's rate (0.9, 900), and its "Asiento
    ' Regularización" shows the 50 of difference debited to it and credited to the exchange gains;
    ' Aceptar writes the entry to the year's journal.
    <Test()> Public Sub LaRegularizacionDeDivisasLlevaLaDiferenciaAlBancoYALasGanancias()
        Dim form As CIMnto = Nothing
        Pantallas.Responder(Sub() form = CType(ShellSession.OpenProgram("CIREGDIV"), CIMnto), DialogResult.OK)
        Pantallas.Campo(Of AdvSearch)(form, "AdvIDEjercicio").Value = "DIV24"
        Pantallas.Campo(Of CalendarBox)(form, "cbxFecha").Value = #6/30/2024#
        Dim moneda As AdvSearch = Pantallas.Campo(Of AdvSearch)(form, "AdvIDMoneda")
        moneda.Value = "USD"
        Pantallas.Salir(moneda)
        Pantallas.SinMensajes(Sub() form.Execute())
        Dim cuentas As DataTable = Pantallas.Datos(form.Grid)
        Assert.AreEqual({"572000002"}, cuentas.AsEnumerable.Select(Function(r) CStr(r("IDCContable"))).ToArray)
        Assert.AreEqual(900, CDbl(cuentas.Rows(0)("ImpCambioA")), 0.001)
        form.CheckRecord(0)
        Dim textos As List(Of String) = Pantallas.Accion(form, "Asiento Regularización", Function(f, t) DialogResult.OK)
        CollectionAssert.IsEmpty(textos)
        Dim simulacion As Form = ShellSession.Shell.MdiChildren.Last(Function(c) c.GetType().Name = "CISimulacionCont")
        Dim simulados As DataTable = CType(Pantallas.Campo(Of GridEX)(simulacion, "Grid").DataSource, DataTable)
        Assert.AreEqual(2, simulados.Rows.Count)
        Dim banco As DataRow = simulados.Select("IDCContable = '572000002'").Single()
        Assert.AreEqual({"D", 50.0}, {banco("DH"), CDbl(banco("ImpDebeA"))})
        Dim ganancia As DataRow = simulados.Select("IDCContable = '768000000'").Single()
        Assert.AreEqual({"H", 50.0}, {ganancia("DH"), CDbl(ganancia("ImpHaberA"))})

        CollectionAssert.IsEmpty(Pantallas.Responder(Sub() Pantallas.Comando(simulacion, "Aceptar"), DialogResult.OK))
        Dim filtro As New Filter
        filtro.Add(New StringFilterItem("IDEjercicio", "DIV24"))
        filtro.Add(New NumberFilterItem("IDTipoApunte", CInt(Cyrinex.Expertis.Business.BusinessEnum.enumDiarioTipoApunte.Regularizacion)))
        Dim escritos As DataTable = New DiarioContable().Filter(filtro)
        CollectionAssert.AreEquivalent({"572000002", "768000000"}, escritos.AsEnumerable.Select(Function(r) CStr(r("IDCContable"))).ToArray)
    End Sub

    ' The budgets by account (MPRC) of the year DIA24: the purchases' account shows its budget by month,
    ' its two cost centres' 100 and 50 of month 1 added up and 200 in month 2.
    <Test()> Public Sub LosPresupuestosPorCuentaMuestranLosImportesDelEjercicioPorMes()
        Dim form As Form = Pantallas.Abrir("MPRC")
        Dim caja As Cyrinex.Expertis.Engine.UI.AdvSearch = Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.AdvSearch)(form, "FwiEjercicio")
        caja.Text = Ejercicio
        ' The year typed and Enter pressed in its box.
        Pantallas.SinMensajes(Sub() GetType(Control).GetMethod("OnKeyUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(caja, New Object() {New KeyEventArgs(Keys.Enter)}))
        Dim grid As Janus.Windows.GridEX.GridEX = Pantallas.Campo(Of Janus.Windows.GridEX.GridEX)(form, "Grid")
        Assert.IsNotNull(grid.DataSource)
        Dim compras As DataRow = CType(grid.DataSource, DataTable).Select("IDCContable = '600000001'")(0)
        Assert.AreEqual(150, CDbl(compras("1")), 0.001)
        Assert.AreEqual(200, CDbl(compras("2")), 0.001)
    End Sub

    ' MPRC's budgets by centre command with the year typed: MCENPR opens on that year.
    <Test()> Public Sub ElCambioDeTipoDePresupuestoLlevaElEjercicio()
        Dim form As Form = Pantallas.Abrir("MPRC")
        Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.AdvSearch)(form, "FwiEjercicio").Text = Ejercicio
        Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "PresupuestoCentro"))
        Dim centro As Cyrinex.Expertis.Engine.UI.FormBase = Pantallas.Abierto(Of Cyrinex.Expertis.Engine.UI.FormBase)("MCENPR")
        Assert.AreEqual(Ejercicio, Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.AdvSearch)(centro, "FwiEjercicio").Text)
    End Sub

    ' The closing entry's dialog accepted with no entry number asks for it and stays open.
    <Test()> Public Sub ElAsientoDeCierreSinNumeroNoCierraElDialogo()
        Dim frm As New Cyrinex.Expertis.Application.ERP.DiarioContable.frmDiarioAsientoCierre
        Try
            frm.Show()
            Pantallas.Campo(Of Control)(frm, "fwiNAsiento").Text = String.Empty
            Dim textos As List(Of String) = Pantallas.Responder(Sub() Pantallas.Campo(Of System.Windows.Forms.Button)(frm, "cmbAceptar").PerformClick())
            CollectionAssert.AreEqual({"Introduzca el número de asiento."}, textos)
            Assert.AreEqual(DialogResult.None, frm.DialogResult)
        Finally
            frm.Close()
        End Try
    End Sub

    ' MPRC's dialog for adding budget accounts accepted with no account warns and stays open.
    <Test()> Public Sub LaAltaDeCuentasSinCuentaNoCierraElDialogo()
        Dim frm As New Cyrinex.Expertis.Application.ERP.DiarioContable.frmOperacionesCContables
        frm.OperacionCContable = Cyrinex.Expertis.Application.ERP.DiarioContable.frmOperacionesCContables.enumTipoOperacion.Alta
        frm.Ejercicio = Ejercicio
        Try
            frm.Show()
            Dim textos As List(Of String) = Pantallas.Responder(Sub() Pantallas.Campo(Of System.Windows.Forms.Button)(frm, "cmdAceptar").PerformClick())
            CollectionAssert.AreEqual({"Debe introducir al menos una Cuenta."}, textos)
            Assert.AreEqual(DialogResult.None, frm.DialogResult)
        Finally
            frm.Close()
        End Try
    End Sub

    ' The budget of a cost centre (MCENPR's "Presupuesto" on the administration's centre opens
    ' frmPresupuestoCentro as AbrirPresupuesto does): the purchases' account with its 100 and 200 of
    ' months 1 and 2 and their total, production's 50 left out.
    <Test()> Public Sub ElPresupuestoDeUnCentroMuestraSusCuentasPorMes()
        Dim frm As New Cyrinex.Expertis.Application.ERP.DiarioContable.frmPresupuestoCentro
        frm.IDCentro = "ADMMADGEN"
        frm.DescCentro = "Administración Madrid"
        frm.Ejercicio = Ejercicio
        frm.DescEjercicio = "Diario 2024"
        Try
            Pantallas.SinMensajes(Sub() frm.Show())
            Dim filas As DataTable = CType(Pantallas.Campo(Of Janus.Windows.GridEX.GridEX)(frm, "jngPresupuesto").DataSource, DataTable)
            Assert.AreEqual(1, filas.Rows.Count)
            Assert.AreEqual("600000001", filas.Rows(0)("IDCContable"))
            Assert.AreEqual(100, CDbl(filas.Rows(0)("1")), 0.001)
            Assert.AreEqual(200, CDbl(filas.Rows(0)("2")), 0.001)
            Assert.AreEqual(300, CDbl(filas.Rows(0)("Presupuesto")), 0.001)
        Finally
            frm.Close()
        End Try
    End Sub

    ' The budget of a grouping (MAGRPR's "Presupuesto" on the general expenses: frmPresupuestoAgrupacion
    ' loads its grid as frmPresupuestoBase.LoadGrid does): its 400 of month 3 for production's centre.
    <Test()> Public Sub ElPresupuestoDeUnaAgrupacionDaSusCentrosPorMes()
        Dim f As New Filter
        f.Add(New StringFilterItem("IDEjercicio", Ejercicio))
        f.Add(New StringFilterItem("IDAgrupacion", FilterOperator.Equal, "DIAGG"))
        Dim datos As New PresupuestoAnaliticoCont.DataGetPresupuestos(Ejercicio, Cyrinex.Expertis.Business.BusinessEnum.enumTipoPresup.Agrupacion, f)
        Dim filas As DataTable = ExpertisApp.ExecuteTask(Of PresupuestoAnaliticoCont.DataGetPresupuestos, DataTable)(AddressOf PresupuestoAnaliticoCont.ObtenerDataSourceDetallePresupuestos, datos)
        Assert.AreEqual(1, filas.Rows.Count)
        Assert.AreEqual("PRDBCNGEN", filas.Rows(0)("IDCentroCoste"))
        Assert.AreEqual("Gastos generales Diario", filas.Rows(0)("DescAgrupacion"))
        Assert.AreEqual(400, CDbl(filas.Rows(0)("3")), 0.001)
        Assert.AreEqual(400, CDbl(filas.Rows(0)("Presupuesto")), 0.001)
    End Sub

    ' A budget line's month to leave out (the budget grid's rule on MesAAnular, RepartirPresupuesto):
    ' 1000 goes over the other eleven months of DIA24 and the left-out December keeps 0.
    <Test()> Public Sub ElPresupuestoSeRepartePorLosMesesYElMesAnuladoQuedaACero()
        Dim f As New Filter
        f.Add(New StringFilterItem("IDEjercicio", Ejercicio))
        f.Add(New StringFilterItem("IDCContable", "-"))
        Dim datos As New PresupuestoAnaliticoCont.DataGetPresupuestos(Ejercicio, Cyrinex.Expertis.Business.BusinessEnum.enumTipoPresup.PlanContable, f)
        Dim filas As DataTable = ExpertisApp.ExecuteTask(Of PresupuestoAnaliticoCont.DataGetPresupuestos, DataTable)(AddressOf PresupuestoAnaliticoCont.ObtenerDataSourceDetallePresupuestos, datos)
        Dim r As DataRow = filas.NewRow()
        r("IDEjercicio") = Ejercicio : r("Presupuesto") = 1000 : r("MesAAnular") = "12"
        filas.Rows.Add(r)
        Call New DataEngine().ExecuteTask(GetType(PresupuestoAnaliticoCont), "RepartirPresupuesto", New BusinessRuleData("MesAAnular", "12", New DataRowPropertyAccessor(r), Nothing))
        Assert.AreEqual(0, CDbl(r("12")))
        Assert.AreEqual(1000, Enumerable.Range(1, 11).Sum(Function(m) CDbl(r(CStr(m)))), 0.001)
    End Sub

    ' The journal's "Ver Orden Fabricación" on a line of a product's entry (IDTipoApunte 24) whose
    ' document is the movement line of OF045-0001's report (230302): MORDFABR opens on that order.
    <Test()> Public Sub VerOrdenFabricacionAbreLaOrdenDelMovimientoDelApunte()
        Dim bo As New DiarioContable
        Dim asiento As DataTable = bo.AddNew()
        For Each lado As String In {"D", "H"}
            Dim r As DataRow = asiento.NewRow()
            r("IDApunte") = -(asiento.Rows.Count + 1)
            r("IDEjercicio") = Ejercicio : r("NAsiento") = 777 : r("FechaApunte") = #3/5/2024#
            r("IDTipoApunte") = CInt(Cyrinex.Expertis.Business.BusinessEnum.enumDiarioTipoApunte.DiarioTipoApunteEntradaConProducto)
            r("IDDocumento") = 230302
            r("IDCContable") = If(lado = "D", "600000001", "572000001")
            r("DescApunte") = "Producto terminado OF045-0001" : r("DH") = lado
            r("ImpDebeA") = If(lado = "D", 80, 0) : r("ImpHaberA") = If(lado = "H", 80, 0)
            r("ImpDebeB") = r("ImpDebeA") : r("ImpHaberB") = r("ImpHaberA")
            r("ImpApunteA") = If(lado = "D", 80, -80) : r("ImpApunteB") = r("ImpApunteA")
            asiento.Rows.Add(r)
        Next
        bo.Update(asiento)
        Try
            Dim ht As New Hashtable
            ht("Ejercicio") = Ejercicio
            Dim form As CIMnto = Nothing
            Pantallas.SinMensajes(Sub() form = CType(ExpertisApp.OpenForm("CIDIARIO", Nothing, ht, Nothing), CIMnto))
            Pantallas.SinMensajes(Sub() form.Execute())
            form.Grid.Row = Pantallas.Fila(form.Grid, "IDDocumento", "230302")
            Pantallas.SinMensajes(Sub() Pantallas.AccionDeRejilla(form.Grid, "Ver Orden Fabricación").Invoke())
            Dim orden As SimpleMnto = Pantallas.Abierto(Of SimpleMnto)("MORDFABR")
            Assert.AreEqual("OF045-0001", orden.CurrentRow("NOrden"))
        Finally
            BorrarAsiento(777)
        End Try
    End Sub

    ' The predefined purchase (250 to 600, 250 from 572) simulated on 2024-02-10 and posted from the
    ' simulation (Aceptar): a new balanced entry of the year with both lines.
    <Test()> Public Sub ElAsientoPredefinidoSeSimulaYSeContabiliza()
        Dim antes As Integer = New DiarioContable().Filter(New StringFilterItem("IDEjercicio", Ejercicio)).Rows.Count
        Dim info As New DataSimulacionContableInfoPredefinido("DIACOMP", CDate("2024-02-10"), Cyrinex.Expertis.Business.BusinessEnum.enumDiarioTipoApunte.Manual)
        info.IDEjercicio = Ejercicio
        info.Caption = "Simulación Contable - ASIENTO PREDEFINIDO -"
        Dim form As Form = Nothing
        Dim textos As List(Of String) = Pantallas.Responder(Sub() form = ExpertisApp.OpenForm("CISIMUCONT", Nothing, info, Nothing), DialogResult.OK)
        CollectionAssert.IsEmpty(textos)
        Dim grid As Janus.Windows.GridEX.GridEX = Pantallas.Campo(Of Janus.Windows.GridEX.GridEX)(form, "Grid")
        Dim simulados As DataTable = CType(grid.DataSource, DataTable)
        Assert.AreEqual(2, simulados.Rows.Count)
        Assert.AreEqual(0, simulados.AsEnumerable.Sum(Function(r) CDbl(r("ImpApunteA"))), 0.001)

        textos = Pantallas.Responder(Sub() Pantallas.Comando(form, "Aceptar"), DialogResult.OK)
        CollectionAssert.IsEmpty(textos)
        Dim despues As DataTable = New DiarioContable().Filter(New StringFilterItem("IDEjercicio", Ejercicio))
        Assert.AreEqual(antes + 2, despues.Rows.Count)
        Dim nuevos = despues.AsEnumerable.Where(Function(r) CStr(r("IDCContable")) = "600000001").ToList
        Assert.AreEqual(1, nuevos.Count)
        Assert.AreEqual(250, CDbl(nuevos(0)("ImpApunteA")), 0.001)
        BorrarAsiento(CInt(nuevos(0)("NAsiento")))
    End Sub

    ' The journal's "Asiento de Reparto" on the year DIA24: its dialog (frmAsientoReparto, built by its
    ' designer, listing the period's units) takes the predefined purchase monthly from 2024-01-10 to
    ' 2024-03-10, and the simulation shows its two lines on each of the three dates.
    <Test()> Public Sub ElAsientoDeRepartoSimulaElPredefinidoEnCadaFecha()
        Dim ht As New Hashtable
        ht("Ejercicio") = Ejercicio
        Dim form As FormBase = Nothing
        Pantallas.SinMensajes(Sub() form = ExpertisApp.OpenForm("CIDIARIO", Nothing, ht, Nothing))
        Dim textos As List(Of String) = Pantallas.Accion(form, "Asiento de Reparto",
            Function(f, t)
                If TypeOf f Is Cyrinex.Expertis.Application.ERP.DiarioContable.frmAsientoReparto Then
                    ' A dialog left unbuilt, or a unit its list does not hold, is cancelled (Aceptar would
                    ' stop on its message).
                    Dim unidad As Object = Pantallas.Campo(Of Object)(f, "cboUnidad")
                    If unidad Is Nothing Then Return DialogResult.Cancel
                    unidad.Value = CInt(Cyrinex.Expertis.Business.BusinessEnum.enumUnidadPerioricidadReparto.Mes)
                    If Length(unidad.Value) = 0 Then Return DialogResult.Cancel
                    Pantallas.Campo(Of Object)(f, "cboAsientoPredefinido").Value = "DIACOMP"
                    Pantallas.Campo(Of Object)(f, "cbxFechaInicio").Value = #1/10/2024#
                    Pantallas.Campo(Of Object)(f, "cbxFechaFin").Value = #3/10/2024#
                    Pantallas.Campo(Of Object)(f, "nbxPeriodo").Value = 1
                    Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.Button)(f, "cmbAceptar").PerformClick()
                End If
                Return DialogResult.OK
            End Function)
        Dim simulacion As Form = ShellSession.Shell.MdiChildren.LastOrDefault(Function(c) c.GetType().Name = "CISimulacionCont")
        Assert.IsNotNull(simulacion, String.Join(" | ", textos))
        Dim simulados As DataTable = CType(Pantallas.Campo(Of GridEX)(simulacion, "Grid").DataSource, DataTable)
        CollectionAssert.AreEquivalent({#1/10/2024#, #2/10/2024#, #3/10/2024#}, simulados.AsEnumerable.Select(Function(r) CDate(r("FechaApunte"))).Distinct.ToArray)
        Assert.AreEqual(6, simulados.Rows.Count)
    End Sub

    ' The simulation's list of unbalanced entries: the predefined purchase simulated, its credit line
    ' moved to the next entry number, leaves two one-line entries, each listed under its own number
    ' with its own imbalance (250 and -250).
    <Test()> Public Sub LosDescuadresDeLaSimulacionListanCadaAsientoConSuImporte()
        Dim info As New DataSimulacionContableInfoPredefinido("DIACOMP", CDate("2024-02-10"), Cyrinex.Expertis.Business.BusinessEnum.enumDiarioTipoApunte.Manual)
        info.IDEjercicio = Ejercicio
        info.Caption = "Simulación Contable - ASIENTO PREDEFINIDO -"
        Dim form As Form = Nothing
        CollectionAssert.IsEmpty(Pantallas.Responder(Sub() form = ExpertisApp.OpenForm("CISIMUCONT", Nothing, info, Nothing), DialogResult.OK))
        Dim simulados As DataTable = CType(Pantallas.Campo(Of GridEX)(form, "Grid").DataSource, DataTable)
        Dim haber As DataRow = simulados.AsEnumerable.First(Function(r) CDbl(r("ImpApunteA")) < 0)
        Dim nAsiento As Integer = CInt(haber("NAsiento"))
        haber("NAsiento") = nAsiento + 1
        form.GetType().GetMethod("CrearGridDescuadres", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, Nothing)
        Dim descuadres As DataTable = CType(Pantallas.Campo(Of GridEX)(form, "jngDescuadres").DataSource, DataTable)
        Assert.AreEqual(2, descuadres.Rows.Count)
        Assert.AreEqual(250, CDbl(descuadres.Select("NAsiento = " & nAsiento)(0)("Descuadre")), 0.001)
        Assert.AreEqual(-250, CDbl(descuadres.Select("NAsiento = " & (nAsiento + 1))(0)("Descuadre")), 0.001)
    End Sub

    ' The journal's entry range: "from 9" with "to 10" already given keeps 10 (entry numbers, not
    ' texts, are compared).
    <Test()> Public Sub ElAsientoDesdeNoAcortaUnHastaMayor()
        Dim diario As Form = Pantallas.Abrir("CIDIARIO")
        Dim desde As System.Windows.Forms.Control = Pantallas.Campo(Of System.Windows.Forms.Control)(diario, "fwiAsientoDesde")
        Dim hasta As System.Windows.Forms.Control = Pantallas.Campo(Of System.Windows.Forms.Control)(diario, "fwiAsientoHasta")
        hasta.Text = "10"
        desde.Text = "9"
        Pantallas.SinMensajes(Sub() Pantallas.Salir(desde))
        Assert.AreEqual("10", hasta.Text)
    End Sub

    ' The trial balance of the year: the bank takes the 1000 on the debit side, the sales the 1000 on
    ' the credit side, and group 5 adds up its accounts.
    <Test()> Public Sub LasSumasYSaldosSumanDebeYHaberPorCuentaYMayor()
        Dim d As New DiarioContable.DataCuentaDebeHaber(Ejercicio, True, 0, 14, True, False, False, False, False, False, True)
        Dim dt As DataTable = ExpertisApp.ExecuteTask(Of DiarioContable.DataCuentaDebeHaber, DataTable)(AddressOf DiarioContable.CuentaDebeHaber, d)
        Dim banco As DataRow = dt.Select("Cuenta = '572000001'")(0)
        Assert.AreEqual(1000, CDbl(banco("ImpDebeA")), 0.001)
        Assert.AreEqual(0, CDbl(banco("ImpHaberA")), 0.001)
        Dim ventas As DataRow = dt.Select("Cuenta = '700000001'")(0)
        Assert.AreEqual(1000, CDbl(ventas("ImpHaberA")), 0.001)
        Assert.AreEqual(-1000, CDbl(ventas("SaldoA")), 0.001)
        Assert.AreEqual(1000, CDbl(dt.Select("Cuenta = '5'")(0)("SaldoA")), 0.001)
        Assert.AreEqual(0, dt.Select("Nivel > 1").AsEnumerable.Sum(Function(r) CDbl(r("SaldoA"))), 0.001)
    End Sub

    ' The journal's "Balance Personalizado" on DIA24 with the seeded template DIABAL, accumulated by
    ' months (the dialog's defaults): its first column, January, gives the bank's 1000 on the debit
    ' line and the sales' 1000 on the credit line, in the report's lines.
    <Test()> Public Sub ElBalancePersonalizadoAcumuladoDaLosSaldosDelMes()
        Dim lineas As DataTable = BalancePersonalizado(Nothing)
        Assert.AreEqual(1000, CDbl(lineas.Select("Secuencia = 1")(0)("Saldo0")), 0.001)
        Assert.AreEqual(1000, CDbl(lineas.Select("Secuencia = 2")(0)("Saldo0")), 0.001)
    End Sub

    ' ... and with a cost centre range, each account's share of that centre (the CC views): the sales'
    ' 600 of ADMMADGEN (073's seed), and nothing of the bank's line, which has no centres.
    <Test()> Public Sub ElBalancePersonalizadoPorCentroDeCosteDaSuParte()
        Dim lineas As DataTable = BalancePersonalizado("ADMMADGEN")
        Assert.AreEqual(0, CDbl(Nz(lineas.Select("Secuencia = 1")(0)("Saldo0"), 0)), 0.001)
        Assert.AreEqual(600, CDbl(lineas.Select("Secuencia = 2")(0)("Saldo0")), 0.001)
    End Sub

    ' DIABAL's lines as the balance's report takes them, with the cost centre range given, if any.
    Private Function BalancePersonalizado(centroCoste As String) As DataTable
        Dim ht As New Hashtable
        ht("Ejercicio") = Ejercicio
        Dim form As FormBase = Nothing
        Pantallas.SinMensajes(Sub() form = ExpertisApp.OpenForm("CIDIARIO", Nothing, ht, Nothing))
        ' The balance's script is compiled against the program's assemblies by their file names, found
        ' in the folder the Shell starts in (README: cd bin). The dialog is filled once and its
        ' "Imprimir" clicked from its own message loop, so that the messages it may show are answered.
        Dim carpeta As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        Dim hecho As Boolean = False
        Dim textos As List(Of String) = Nothing
        Try
            textos = Ayudas.Accion(form, "Balance Personalizado", Function(t As String) DialogResult.OK,
                Sub(f)
                    If hecho OrElse Not TypeOf f Is Cyrinex.Expertis.Application.ERP.DiarioContable.FrmBalancePreImpresion Then Return
                    hecho = True
                    Pantallas.Control(Of AdvSearch)(f, "advIDInforme").Text = "DIABAL"
                    Pantallas.Control(Of AdvSearch)(f, "advPeriodoDesde").Text = "1"
                    Pantallas.Control(Of AdvSearch)(f, "advPeriodoHasta").Text = "12"
                    Pantallas.Campo(Of System.Windows.Forms.CheckBox)(f, "chkPreview").Checked = True
                    If centroCoste IsNot Nothing Then
                        Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(f, "cboCCosteD").Value = centroCoste
                        Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(f, "cboCCosteH").Value = centroCoste
                    End If
                    ' Mono closes a modal dialog as soon as its OK button sets DialogResult, before the
                    ' click runs; the dialog lets it close (mblnCerrar) as .NET would after the click.
                    f.GetType().GetField("mblnCerrar", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, True)
                    f.BeginInvoke(New MethodInvoker(Sub()
                                                        Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.Button)(f, "cmbImprimir").PerformClick()
                                                        If f.Visible Then f.DialogResult = DialogResult.Cancel
                                                    End Sub))
                End Sub)
        Finally
            Environment.CurrentDirectory = carpeta
        End Try
        CollectionAssert.IsEmpty(textos)
        Dim datos As Object = Ayudas.Documento().Subreports("subDebe").Database.Tables(0).DataSource
        Return If(TypeOf datos Is DataSet, DirectCast(datos, DataSet).Tables(0), DirectCast(datos, DataTable))
    End Function

    ' The result regularisation leaves the sales account at zero and takes its balance to 129.
    <Test()> Public Sub LaRegularizacionLlevaLosGrupos6y7AlResultado()
        Dim n As Integer = ExpertisApp.ExecuteTask(Of DiarioContable.DataAsientoRegularizacion, Integer)(AddressOf DiarioContable.AsientoRegularizacion,
                              New DiarioContable.DataAsientoRegularizacion(Ejercicio, 900, CDate("2024-12-31"), "129000000"))
        Try
            Assert.AreEqual(2, n)
            Dim lineas As DataTable = Apuntes(900)
            Assert.AreEqual(1000, CDbl(lineas.Select("IDCContable = '700000001'")(0)("ImpApunteA")), 0.001)
            Assert.AreEqual(-1000, CDbl(lineas.Select("IDCContable = '129000000'")(0)("ImpApunteA")), 0.001)
        Finally
            BorrarAsiento(900)
        End Try
    End Sub

    ' Renumbering from entry 1 to 50 moves the seeded entry's two lines to 50, and back.
    <Test()> Public Sub LosAsientosSeRenumeranDesdeElNumeroDado()
        Dim n As Integer = ExpertisApp.ExecuteTask(Of DiarioContable.DataRenumerarAsientos, Integer)(AddressOf DiarioContable.RenumerarAsientos,
                              New DiarioContable.DataRenumerarAsientos(Ejercicio, 1, 50, "NAsiento"))
        Try
            Assert.AreEqual(1, n)
            Assert.AreEqual(2, Apuntes(50).Rows.Count)
            Assert.AreEqual(0, Apuntes(1).Rows.Count)
        Finally
            ExpertisApp.ExecuteTask(Of DiarioContable.DataRenumerarAsientos, Integer)(AddressOf DiarioContable.RenumerarAsientos,
                              New DiarioContable.DataRenumerarAsientos(Ejercicio, 50, 1, "NAsiento"))
        End Try
        Assert.AreEqual(2, Apuntes(1).Rows.Count)
    End Sub

    ' The groups 8 and 9 regularisation (REG89), opened as the journal opens it on the year DIA89:
    ' the calculation shows each origin account's balance, and the posting (answering that the
    ' zero balance of 802 is not posted) makes one entry per balance that takes it to 133.
    <Test()> Public Sub LaRegularizacionDeLosGrupos8y9LlevaSusSaldosALaCuentaDestino()
        Dim ht As New Hashtable
        ht("IDEjercicio") = "DIA89"
        Dim form As FormBase = Nothing
        Pantallas.SinMensajes(Sub() form = ExpertisApp.OpenForm("REG89", Nothing, ht, Nothing))
        Try
            Dim textos As List(Of String) = Pantallas.Accion(form, "Cálculo Regularización", Function(f, t) DialogResult.Yes)
            Assert.AreEqual("Proceso finalizado.", textos.Last())
            Dim calculo As DataTable = CType(Pantallas.Campo(Of GridEX)(form, "Grid").DataSource, DataTable)
            Assert.AreEqual(300, CDbl(calculo.Select("IDCCOrigen = '800000001'")(0)("SaldosInicialesA")), 0.001)
            Assert.AreEqual(-500, CDbl(calculo.Select("IDCCOrigen = '900000001'")(0)("SaldosInicialesA")), 0.001)
            Assert.AreEqual(0, CDbl(calculo.Select("IDCCOrigen = '802000001'")(0)("SaldosInicialesA")), 0.001)

            textos = Pantallas.Accion(form, "Contabilizar Regularización", Function(f, t) DialogResult.Yes)
            StringAssert.Contains("Saldos Iniciales y Finales a 0", textos.First())
            Dim f89 As New Filter
            f89.Add(New StringFilterItem("IDEjercicio", "DIA89"))
            f89.Add(New NumberFilterItem("IDTipoApunte", Cyrinex.Expertis.Business.BusinessEnum.enumDiarioTipoApunte.AsientoDeRegularizacionDeGrupos8y9))
            Dim lineas As DataTable = New DiarioContable().Filter(f89)
            Assert.AreEqual(2, lineas.AsEnumerable.Select(Function(r) r("NAsiento")).Distinct.Count)
            Assert.AreEqual(-200, lineas.Select("IDCContable = '133000001'").Sum(Function(r) CDbl(r("ImpApunteA"))), 0.001)
            Assert.AreEqual(-300, CDbl(lineas.Select("IDCContable = '800000001'")(0)("ImpApunteA")), 0.001)
        Finally
            ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf DiarioContable.DeshacerAsientoRegularizacionGrupo8y9, "DIA89")
        End Try
    End Sub

    ' A pair whose origin account the year already regularises is refused; a destination account
    ' missing from the year's chart stops the posting and is named.
    <Test()> Public Sub LaRegularizacionDe8y9RechazaOrigenRepetidoYDestinoInexistente()
        Dim bo As New Regularizacion8y9
        Dim dt As DataTable = bo.AddNewForm()
        dt.Rows(0)("IDEjercicio") = "DIA89" : dt.Rows(0)("IDCCOrigen") = "800000001" : dt.Rows(0)("IDCCDestino") = "133000001"
        StringAssert.Contains("ya existe", Assert.Catch(Sub() bo.Validate(dt)).Message)

        Dim calculo As DataTable = ExpertisApp.ExecuteTask(Of Regularizacion8y9.DataRegularizacion, DataTable)(AddressOf Regularizacion8y9.Regularizacion,
                                       New Regularizacion8y9.DataRegularizacion With {.IDEjercicio = "DIA89", .Fecha = CDate("2024-12-31")})
        calculo.Rows(0)("IDCCDestino") = "139999999"
        Dim check As Regularizacion8y9.DataComprobarCContablesDestino = Regularizacion8y9.ComprobarCContablesDestino(New Regularizacion8y9.DataComprobarCContablesDestino("DIA89", calculo))
        Assert.IsFalse(check.OK)
        StringAssert.Contains("139999999", check.MensajeError)
    End Sub

    ' The reconciliation reads a statement file only when its account header (record 11) is of an
    ' own bank; the statement's last date comes from it.
    <Test()> Public Sub ElFicheroDelExtractoSeAceptaSoloConLaCabeceraDeLaCuenta()
        Dim fecha As Date
        Assert.IsFalse(CSB43Fichero.ValidarFicheroIntroducido("22 no es una cabecera", fecha))
        Assert.IsFalse(CSB43Fichero.ValidarFicheroIntroducido("11" & "9999" & "9999" & "9999999999" & "240101" & "240131", fecha))
    End Sub

End Class
