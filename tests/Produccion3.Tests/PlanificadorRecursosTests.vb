' 049 PlanificadorRecursos: the resource planner (Producción > Planificación > Planificador de
' Recursos) over the fitter P49OPE, working 08:00 to 16:00 on weekdays, with 8 of the 16 hours of job
' P49-T1 planned on him tomorrow at 08:00 (db/app/seed/52_049_PlanificadorRecursos.sql).
<TestFixture()> Public Class PlanificadorRecursosTests

    Private Cultura As System.Globalization.CultureInfo

    <OneTimeSetUp()> Public Sub Abrir()
        ' The program is Spanish: the planner compares days through text as dd/MM/yyyy.
        Cultura = System.Threading.Thread.CurrentThread.CurrentCulture
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("es-ES")
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
        System.Threading.Thread.CurrentThread.CurrentCulture = Cultura
    End Sub

    Private Shared Function Laborable(ByVal d As Date) As Date
        Do While d.DayOfWeek = DayOfWeek.Saturday OrElse d.DayOfWeek = DayOfWeek.Sunday
            d = d.AddDays(1)
        Loop
        Return d
    End Function

    ''' <summary>
    ''' The planner shows the fitter's row with the job's planned piece at its hour; moved to the
    ''' next working day and saved, the planning keeps the piece on its new date.
    ''' </summary>
    <Test()> Public Sub PlanificadorMuestraElTrabajoPlanificadoYGuardaSuNuevaFecha()
        Dim form As System.Windows.Forms.Form = Pantallas.Abrir("PLANRECURSOS")
        Dim manana As Date = Date.Today.AddDays(1)
        Try
            Dim cf As Cyrinex.Expertis.Application.ERP.CFControl = Pantallas.Control(Of Cyrinex.Expertis.Application.ERP.CFControl)(form, "CFControl1")
            Dim fila As Integer = cf.GetRowIndex("P49OPE")
            Assert.GreaterOrEqual(fila, 0, "the fitter's row")
            Dim item As Cyrinex.Expertis.Application.ERP.PlanificadorRecursos.ItemTrabajoPlanif = _
                cf.Rows(fila).GetItems().OfType(Of Cyrinex.Expertis.Application.ERP.PlanificadorRecursos.ItemTrabajoPlanif)().First(Function(i) i.IDOperarioPlan = 994905)
            Assert.AreEqual(manana.AddHours(8), item.StartDate)
            Assert.AreEqual(8, item.HorasAsignadas, 0.0001)

            Dim nuevo As Date = Laborable(manana.AddDays(1)).AddHours(8)
            item.StartDate = nuevo
            item.EndDate = nuevo.AddHours(8)
            Dim movido As System.Reflection.MethodInfo = form.GetType().GetMethod("CFControl1_ItemMoved", System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.NonPublic)
            Pantallas.SinMensajes(Sub()
                                       Try
                                           movido.Invoke(form, New Object() {item, fila, EventArgs.Empty})
                                       Catch ex As System.Reflection.TargetInvocationException
                                           Throw ex.InnerException
                                       End Try
                                   End Sub)
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "mnuGuardar"))

            Dim plan As DataTable = New Cyrinex.Expertis.Business.PlanificadorRecursos.OperarioPlan().SelOnPrimaryKey(994905)
            Assert.AreEqual(nuevo.Date, CDate(plan.Rows(0)("Fecha")).Date)
        Finally
            Pantallas.Cerrar()
            Dim bo As New Cyrinex.Expertis.Business.PlanificadorRecursos.OperarioPlan
            Dim dt As DataTable = bo.SelOnPrimaryKey(994905)
            dt.Rows(0)("Fecha") = manana
            dt.Rows(0)("Hora") = "08:00:00"
            dt.Rows(0)("Horas") = 8
            bo.Update(dt)
        End Try
    End Sub

    ''' <summary>The workers' calendar shows the fitter's row with his working periods: a working day's shift from 08:00 to 16:00.</summary>
    <Test()> Public Sub VisorCalendarioOperarioMuestraLosPeriodosDelOperario()
        Dim form As System.Windows.Forms.Form = Pantallas.Abrir("VISORCALOPE")
        Try
            Dim cf As Cyrinex.Expertis.Application.ERP.CFControl = Pantallas.Control(Of Cyrinex.Expertis.Application.ERP.CFControl)(form, "CFControl1")
            Dim fila As Integer = cf.GetRowIndex("P49OPE")
            Assert.GreaterOrEqual(fila, 0, "the fitter's row")
            Dim dia As Date = Laborable(Date.Today.AddDays(1))
            Dim periodo As Cyrinex.Expertis.Application.ERP.Lapse = cf.Rows(fila).GetLapse(dia.AddHours(9))
            Assert.IsNotNull(periodo)
            Assert.AreEqual(dia.AddHours(8), periodo.StartDate)
            Assert.AreEqual(dia.AddHours(16), periodo.EndDate)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>
    ''' Saving the planner's changes: a new piece of 4 hours of the job (no IDOperarioPlan yet) is
    ''' added and leaves 4 hours to plan; deleted, the 8 hours are to plan again.
    ''' </summary>
    <Test()> Public Sub GuardarAnadeYBorraPiezasYLasHorasPendientesLasSiguen()
        Dim pendientes As Func(Of Double) = Function() CDbl(New DataEngine().Filter("vPlanificadorRecursosOficios", New NumberFilterItem("IDTrabajoOpe", 994903)).Rows(0)("HorasRestantes"))
        Dim dia As Date = Laborable(Date.Today.AddDays(2)).AddHours(8)
        Dim nueva As New Cyrinex.Expertis.Business.PlanificadorRecursos.dataTrabajosPlanificados(0, Cyrinex.Expertis.Business.PlanificadorRecursos.dataTrabajosPlanificados.TipoPlanif.Trabajo, 994903, dia, 4, "P49OPE")
        Call New DataEngine().ExecuteTask(GetType(Cyrinex.Expertis.Business.PlanificadorRecursos.DatosPlanificador), "UpdatePlanificador", New Cyrinex.Expertis.Business.PlanificadorRecursos.dataTrabajosPlanificados() {nueva})
        Dim plan As DataTable = New Cyrinex.Expertis.Business.PlanificadorRecursos.OperarioPlan().Filter(New NumberFilterItem("IDTrabajoOpe", 994903))
        Dim anadida As DataRow = plan.AsEnumerable().Single(Function(r) CInt(r("IDOperarioPlan")) <> 994905)
        Assert.AreEqual(dia, CDate(anadida("Fecha")))
        Assert.AreEqual("08:00:00", anadida("Hora"))
        Assert.AreEqual(4, pendientes(), 0.0001)

        Dim borrar As New Cyrinex.Expertis.Business.PlanificadorRecursos.dataTrabajosPlanificados(CInt(anadida("IDOperarioPlan")), Cyrinex.Expertis.Business.PlanificadorRecursos.dataTrabajosPlanificados.TipoPlanif.Trabajo, 994903, dia, 4, "P49OPE")
        borrar.Delete = True
        Call New DataEngine().ExecuteTask(GetType(Cyrinex.Expertis.Business.PlanificadorRecursos.DatosPlanificador), "UpdatePlanificador", New Cyrinex.Expertis.Business.PlanificadorRecursos.dataTrabajosPlanificados() {borrar})
        Assert.AreEqual(8, pendientes(), 0.0001)
    End Sub

End Class
