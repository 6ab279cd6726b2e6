' 023 Diario: the bank reconciliation (MNTOCONBAN) on the seeded statement of the own bank DIABAN,
' opened as the bulk reading of statements opens it (the statement's account): choosing a movement
' shows in the detail what it is reconciled with, its journal entry, or its doubtful candidates.
<TestFixture()> Public Class ConciliacionBancariaTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <TearDown()> Public Sub CerrarProgramas()
        Pantallas.Cerrar()
    End Sub

    ''' <summary>MNTOCONBAN on the seeded statement, opened as the bulk reading of statements opens it (the statement's account).</summary>
    Friend Shared Function AbrirExtracto() As FormBase
        Dim ht As New Hashtable
        ht("IDBanco") = "2300"
        ht("IDOficina") = "0001"
        ht("DigitoControl") = "00"
        ht("Cuenta") = "0000000001"
        ht("IDCSB43") = 230001
        Dim form As FormBase = Nothing
        Pantallas.SinMensajes(Sub() form = ExpertisApp.OpenForm("MNTOCONBAN", Nothing, ht, Nothing))
        Return form
    End Function

    ''' <summary>The statement's movement ticked and its "Conciliación Automática" run: it runs to the end.</summary>
    Friend Shared Sub ConciliarAutomaticamente(ByVal id As Integer)
        Dim form As FormBase = AbrirExtracto()
        Dim movimientos As Cyrinex.Expertis.Engine.UI.Grid = Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.Grid)(form, "GridMovimientos")
        movimientos.Row = Pantallas.Fila(movimientos, "IDMovimiento", CStr(id))
        movimientos.CheckRecord(movimientos.Row)
        CollectionAssert.AreEqual({"Proceso Completado."}, Pantallas.Accion(form, "Conciliación Automática", Function(f, t) DialogResult.OK))
    End Sub

    <Test()> Public Sub ElMovimientoElegidoMuestraConQueEstaConciliado()
        Dim form As Form = AbrirExtracto()
        ' Every movement, processed or not, with the detail panel on its journal tab.
        Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cboProcesados").Value = CInt(Cyrinex.Expertis.Business.BusinessEnum.enumProcesados.SinFiltro)
        Dim movimientos As GridEX = Pantallas.Campo(Of GridEX)(form, "GridMovimientos")
        Pantallas.SinMensajes(Sub() movimientos.Row = Pantallas.Fila(movimientos, "IDMovimiento", "230001"))
        Pantallas.SinMensajes(Sub() Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.Button)(form, "cmdMostrarDetalle").PerformClick())
        Dim tabs As Janus.Windows.UI.Tab.UITab = Pantallas.Campo(Of Janus.Windows.UI.Tab.UITab)(form, "TabProcesados")
        Pantallas.SinMensajes(Sub() tabs.SelectedTab = Pantallas.Campo(Of Janus.Windows.UI.Tab.UITabPage)(form, "TabPageDiario"))

        ' The collected sale: the lines of the entry its bank line (reconciled) belongs to.
        Dim diario As GridEX = Pantallas.Campo(Of GridEX)(form, "GridDiarioContable")
        CollectionAssert.AreEquivalent({"230001", "230002"}, Pantallas.Columna(diario, "IDApunte"))

        ' The pending charge: the doubtful entries' tab, with the entry of its candidate line.
        Pantallas.SinMensajes(Sub() movimientos.Row = Pantallas.Fila(movimientos, "IDMovimiento", "230002"))
        Dim dudosos As GridEX = Pantallas.Campo(Of GridEX)(form, "GridApuntesDudosos")
        CollectionAssert.AreEquivalent({"230001", "230002"}, Pantallas.Columna(dudosos, "IDApunte"))
    End Sub

    ' The automatic reconciliation of the ticked pending charge (230002, 250 on 2024-01-20) runs its
    ' matchers to the end: the journal's lines, then the pending collections and payments of the
    ' movement's debit/credit code in the days around its value date.
    <Test()> Public Sub LaConciliacionAutomaticaTrataElCargoMarcado()
        Dim bo As New CSB43Movimientos
        Try
            ConciliarAutomaticamente(230002)
        Finally
            Dim dt As DataTable = bo.SelOnPrimaryKey(230002)
            dt.Rows(0)("Procesado") = False
            dt.Rows(0)("IDApuntesDudosos") = "230002"
            bo.Update(dt)
        End Try
    End Sub

    ''' <summary>
    ''' The movement's detail tab of its collections or payments (its doubtful candidates), with the
    ''' candidate chosen: the screen as "Contabilizar Cobro"/"Contabilizar Pago" finds it.
    ''' </summary>
    Private Shared Function Candidato(ByVal form As FormBase, ByVal movimiento As Integer, ByVal tab As String, ByVal rejilla As String, ByVal clave As String, ByVal id As Integer) As Cyrinex.Expertis.Engine.UI.Grid
        Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cboProcesados").Value = CInt(Cyrinex.Expertis.Business.BusinessEnum.enumProcesados.SinFiltro)
        Dim movimientos As GridEX = Pantallas.Campo(Of GridEX)(form, "GridMovimientos")
        Pantallas.SinMensajes(Sub() movimientos.Row = Pantallas.Fila(movimientos, "IDMovimiento", CStr(movimiento)))
        Pantallas.SinMensajes(Sub() Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.Button)(form, "cmdMostrarDetalle").PerformClick())
        Dim tabs As Janus.Windows.UI.Tab.UITab = Pantallas.Campo(Of Janus.Windows.UI.Tab.UITab)(form, "TabProcesados")
        Pantallas.SinMensajes(Sub() tabs.SelectedTab = Pantallas.Campo(Of Janus.Windows.UI.Tab.UITabPage)(form, tab))
        Dim grid As Cyrinex.Expertis.Engine.UI.Grid = Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.Grid)(form, rejilla)
        Pantallas.SinMensajes(Sub() grid.Row = Pantallas.Fila(grid, clave, CStr(id)))
        Return grid
    End Function

    ''' <summary>The grid's posting action: the simulation it opens (CISIMUCONT) and its lines, with no message on the way.</summary>
    Private Shared Function Simular(ByVal grid As Cyrinex.Expertis.Engine.UI.Grid, ByVal accion As String, ByRef asiento As DataTable) As Form
        Assert.IsEmpty(Pantallas.Responder(Sub() Pantallas.AccionDeRejilla(grid, accion).Invoke(), DialogResult.OK))
        Dim simulacion As Form = ShellSession.Shell.MdiChildren.Last(Function(c) c.GetType().Name = "CISimulacionCont")
        asiento = CType(Pantallas.Campo(Of GridEX)(simulacion, "Grid").DataSource, DataTable)
        Return simulacion
    End Function

    ''' <summary>The one line of the entry on this account, on this side and of this amount.</summary>
    Private Shared Sub Apunte(ByVal asiento As DataTable, ByVal cuenta As String, ByVal dh As String, ByVal importe As Double)
        Dim lineas As List(Of DataRow) = asiento.AsEnumerable().Where(Function(r) CStr(r("IDCContable")) = cuenta).ToList()
        Assert.AreEqual(1, lineas.Count, cuenta)
        Assert.AreEqual(dh, CStr(lineas(0)("DH")), cuenta)
        Assert.AreEqual(importe, CDbl(lineas(0)(If(dh = "D", "ImpDebeA", "ImpHaberA"))), 0.001, cuenta)
    End Sub

    Private Shared Function Diario(ByVal documento As Integer, ByVal tipo As Integer) As Integer
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDDocumento", documento))
        f.Add(New NumberFilterItem("IDTipoApunte", tipo))
        Return New DataEngine().Filter("tbDiarioContable", f).Rows.Count
    End Function

    ''' <summary>
    ''' The credit of 300 (movement 230011) whose candidate is the customer's due DIAFV-1: "Contabilizar
    ''' Cobro" shows the bank's account of the statement debited and the customer's credited; Aceptar
    ''' writes the collection's entry, marks it posted and links the movement to it; "Descontabilizar
    ''' Cobro" removes it.
    ''' </summary>
    <Test()> Public Sub ContabilizaElCobroDelMovimientoYLoDescontabiliza()
        Dim bo As New CSB43Movimientos
        Try
            Dim form As FormBase = AbrirExtracto()
            Dim cobros As Cyrinex.Expertis.Engine.UI.Grid = Candidato(form, 230011, "TabPageCobros", "GridCobros", "IDCobro", 230011)
            Dim asiento As DataTable = Nothing
            Dim simulacion As Form = Simular(cobros, "Contabilizar Cobro", asiento)
            Assert.AreEqual(2, asiento.Rows.Count)
            Apunte(asiento, "572000001", "D", 300)
            Apunte(asiento, "430000001", "H", 300)

            Assert.IsEmpty(Pantallas.Responder(Sub() Pantallas.Comando(simulacion, "Aceptar"), DialogResult.OK))
            Assert.AreEqual(2, Diario(230011, 2))
            Assert.AreNotEqual(0, CInt(New Cobro().GetItemRow(230011)("Contabilizado")))
            Assert.AreEqual(230011, CInt(bo.SelOnPrimaryKey(230011).Rows(0)("IDCobro")))

            cobros = Candidato(form, 230011, "TabPageCobros", "GridCobros", "IDCobro", 230011)
            Pantallas.Responder(Sub() Pantallas.AccionDeRejilla(cobros, "Descontabilizar Cobro").Invoke(), DialogResult.Yes)
            Assert.AreEqual(0, Diario(230011, 2))
            Assert.AreEqual(0, CInt(New Cobro().GetItemRow(230011)("Contabilizado")))
        Finally
            Dim dt As DataTable = bo.SelOnPrimaryKey(230011)
            dt.Rows(0)("IDCobro") = DBNull.Value
            dt.Rows(0)("IDApunte") = DBNull.Value
            dt.Rows(0)("IDCobrosDudosos") = "230011"
            bo.Update(dt)
        End Try
    End Sub

    ''' <summary>
    ''' The charge of 200 (movement 230012) whose candidate is the supplier's due DIAFC-1: "Contabilizar
    ''' Pago" shows the supplier's account debited and the bank's credited; Aceptar writes the payment's
    ''' entry and marks it posted; "Descontabilizar Pago" removes it.
    ''' </summary>
    <Test()> Public Sub ContabilizaElPagoDelMovimientoYLoDescontabiliza()
        Dim bo As New CSB43Movimientos
        Try
            Dim form As FormBase = AbrirExtracto()
            Dim pagos As Cyrinex.Expertis.Engine.UI.Grid = Candidato(form, 230012, "TabPagePagos", "GridPagos", "IDPago", 230011)
            Dim asiento As DataTable = Nothing
            Dim simulacion As Form = Simular(pagos, "Contabilizar Pago", asiento)
            Assert.AreEqual(2, asiento.Rows.Count)
            Apunte(asiento, "400000001", "D", 200)
            Apunte(asiento, "572000001", "H", 200)

            Assert.IsEmpty(Pantallas.Responder(Sub() Pantallas.Comando(simulacion, "Aceptar"), DialogResult.OK))
            Assert.AreEqual(2, Diario(230011, 3))
            Assert.AreNotEqual(0, CInt(New Pago().GetItemRow(230011)("Contabilizado")))

            pagos = Candidato(form, 230012, "TabPagePagos", "GridPagos", "IDPago", 230011)
            Pantallas.Responder(Sub() Pantallas.AccionDeRejilla(pagos, "Descontabilizar Pago").Invoke(), DialogResult.Yes)
            Assert.AreEqual(0, Diario(230011, 3))
            Assert.AreEqual(0, CInt(New Pago().GetItemRow(230011)("Contabilizado")))
        Finally
            Dim dt As DataTable = bo.SelOnPrimaryKey(230012)
            dt.Rows(0)("IDPago") = DBNull.Value
            dt.Rows(0)("IDApunte") = DBNull.Value
            dt.Rows(0)("IDPagosDudosos") = "230011"
            bo.Update(dt)
        End Try
    End Sub

End Class
