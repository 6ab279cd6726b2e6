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

End Class
