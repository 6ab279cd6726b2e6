' 143 AsynchronousJob: JobManager and JobViewer opened from their menu items (Empresa > Herramientas)
' over the seeded jobs (db/system/seed/50_programs_143_AsynchronousJob.sql): 1 pending (never run,
' high priority), 2 finished (run, normal), 3 running (JobState 1, low).
<TestFixture()> Public Class AsynchronousJobTests

    Private Const Pendiente As String = "Recalcular costes"
    Private Const Terminada As String = "Cierre de mes"
    Private Const EnEjecucion As String = "Envío de alertas"
    Private Shared ReadOnly IdTerminada As New Guid("1a000000-0000-0000-0000-000000000002")

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    Private Shared Function Tareas(ByVal grid As Grid) As List(Of String)
        Return (From i As Integer In Enumerable.Range(0, grid.RowCount) Select CStr(grid.GetRow(i).Cells("JobDesc").Value)).ToList()
    End Function

    Private Shared Function Control(Of T As System.Windows.Forms.Control)(ByVal form As Form, ByVal name As String) As T
        Return DirectCast(form.Controls.Find(name, True)(0), T)
    End Function

    ' The form is activated first: JobManager reloads its jobs on activation.
    Private Shared Sub SeleccionarTarea(ByVal grid As Grid, ByVal desc As String)
        grid.FindForm().Activate()
        Application.DoEvents()
        grid.Refetch()
        Application.DoEvents()
        grid.Row = Tareas(grid).IndexOf(desc)
        Application.DoEvents()
    End Sub

    Private Shared Function Accion(ByVal grid As Grid, ByVal key As String) As Janus.Windows.UI.CommandBars.UICommand
        Return grid.UiCommandManager1.ContextMenus("LinesContextMenu").Commands(key)
    End Function

    <Test()> Public Sub JobManagerMuestraLasTareasYFuerzaLaEjecucionDeUna()
        Dim form As CIMnto = DirectCast(ShellSession.OpenProgram("JOBMANAGER"), CIMnto)
        Try
            CollectionAssert.IsSupersetOf(Tareas(form.Grid), {Pendiente, Terminada, EnEjecucion})

            SeleccionarTarea(form.Grid, Terminada)
            Accion(form.Grid, "Ejecutar Tarea").PerformClick()

            Dim jobs As DataTable = ExpertisApp.GetJobInfo(IdTerminada.ToString()).Tables("xJob")
            Assert.AreEqual(True, jobs.Select("IDJob = '" & IdTerminada.ToString() & "'")(0)("Forze"))
        Finally
            Using Expertis.TestSupport.TestSession.EnterCall()
                Cyrinex.Expertis.Engine.DAL.AdminData.Execute("UPDATE xJob SET Forze = 0 WHERE IDJob = '" & IdTerminada.ToString() & "'", useSystemDB:=True)
            End Using
            ShellSession.CloseForms()
        End Try
    End Sub

    ' Left open, the manager follows the jobs by itself: a job that starts running shows so.
    <Test()> Public Sub JobManagerAbiertoMuestraUnaTareaQueEmpiezaAEjecutarse()
        Dim form As CIMnto = DirectCast(ShellSession.OpenProgram("JOBMANAGER"), CIMnto)
        Dim id As String = "1a000000-0000-0000-0000-000000000001"
        Try
            SeleccionarTarea(form.Grid, Pendiente)
            Using Expertis.TestSupport.TestSession.EnterCall()
                Cyrinex.Expertis.Engine.DAL.AdminData.Execute("UPDATE xJob SET JobState = 1 WHERE IDJob = '" & id & "'", useSystemDB:=True)
            End Using
            Dim hasta As Date = Now.AddSeconds(10)
            Dim estado As Integer
            Do
                Application.DoEvents()
                Threading.Thread.Sleep(100)
                estado = CInt(form.Grid.GetRow(Tareas(form.Grid).IndexOf(Pendiente)).Cells("JobState").Value)
            Loop Until estado = 1 OrElse Now > hasta
            Assert.AreEqual(1, estado)
        Finally
            Using Expertis.TestSupport.TestSession.EnterCall()
                Cyrinex.Expertis.Engine.DAL.AdminData.Execute("UPDATE xJob SET JobState = 0 WHERE IDJob = '" & id & "'", useSystemDB:=True)
            End Using
            ShellSession.CloseForms()
        End Try
    End Sub

    ' Pending: never run; finished: run and not running (JobState <> 1); running: JobState 1.
    ' Priorities: high 4, normal 2, low 0.
    <Test()> Public Sub JobManagerFiltraPorEjecucionYPrioridad()
        Dim form As CIMnto = DirectCast(ShellSession.OpenProgram("JOBMANAGER"), CIMnto)
        Try
            Control(Of System.Windows.Forms.RadioButton)(form, "rdbPending").Checked = True
            Dim tareas As List(Of String) = AsynchronousJobTests.Tareas(form.Grid)
            CollectionAssert.Contains(tareas, Pendiente)
            CollectionAssert.DoesNotContain(tareas, Terminada)
            CollectionAssert.DoesNotContain(tareas, EnEjecucion)

            Control(Of System.Windows.Forms.RadioButton)(form, "rdbFinished").Checked = True
            tareas = AsynchronousJobTests.Tareas(form.Grid)
            CollectionAssert.AreEquivalent({Terminada}, tareas.Intersect({Pendiente, Terminada, EnEjecucion}))

            Control(Of System.Windows.Forms.RadioButton)(form, "rdbExecuting").Checked = True
            tareas = AsynchronousJobTests.Tareas(form.Grid)
            CollectionAssert.AreEquivalent({EnEjecucion}, tareas.Intersect({Pendiente, Terminada, EnEjecucion}))

            Control(Of System.Windows.Forms.RadioButton)(form, "rdbAll").Checked = True
            Control(Of System.Windows.Forms.RadioButton)(form, "rdbHighPriority").Checked = True
            tareas = AsynchronousJobTests.Tareas(form.Grid)
            CollectionAssert.AreEquivalent({Pendiente}, tareas.Intersect({Pendiente, Terminada, EnEjecucion}))

            Control(Of System.Windows.Forms.RadioButton)(form, "rdbLowPriority").Checked = True
            tareas = AsynchronousJobTests.Tareas(form.Grid)
            CollectionAssert.AreEquivalent({EnEjecucion}, tareas.Intersect({Pendiente, Terminada, EnEjecucion}))

            Control(Of System.Windows.Forms.RadioButton)(form, "rdbAllPriority").Checked = True
            CollectionAssert.IsSupersetOf(AsynchronousJobTests.Tareas(form.Grid), {Pendiente, Terminada, EnEjecucion})
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ' The history dialog (JobInfo) of the selected job: its runs and its schedule, whose type,
    ' occurrence and priority show as the texts of their enums.
    <Test()> Public Sub JobManagerMuestraElHistorialYLaProgramacionDeUnaTarea()
        Dim form As CIMnto = DirectCast(ShellSession.OpenProgram("JOBMANAGER"), CIMnto)
        Dim titulo As String = Nothing, historial As DataTable = Nothing, programacion As DataTable = Nothing
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   Dim info As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "JobInfo")
                                   If info Is Nothing Then Exit Sub
                                   timer.Stop()
                                   titulo = info.Text
                                   historial = DirectCast(Control(Of Grid)(info, "grxHistory").DataSource, DataTable)
                                   programacion = DirectCast(Control(Of Grid)(info, "grxSchedule").DataSource, DataTable)
                                   info.Close()
                               End Sub
        Try
            SeleccionarTarea(form.Grid, Terminada)
            timer.Start()
            Accion(form.Grid, "Ver Historial").PerformClick()

            StringAssert.EndsWith(" : " & Terminada, titulo)
            Assert.AreEqual("Cierre terminado", historial.Rows(0)("Descripcion"))
            Assert.AreEqual("Periódica", programacion.Rows(0)("TipoProgramacion"))
            Assert.AreEqual("Diaria", programacion.Rows(0)("Ocurre"))
            Assert.AreEqual("Normal", programacion.Rows(0)("Prioridad"))
        Finally
            timer.Dispose()
            ShellSession.CloseForms()
        End Try
    End Sub

    ' The Shell's own Tareas > Visualizador de Tareas menu opens the job viewer (alias ASYNCJOB).
    <Test()> Public Sub ElMenuTareasDelShellAbreElVisorDeTareas()
        Dim shell As Form = Application.OpenForms.Cast(Of Form)().First(Function(f) f.GetType().Name = "Shell")
        Dim comandos As Janus.Windows.UI.CommandBars.UICommandManager = DirectCast(shell.GetType().GetProperty("UiCommandManager1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(shell, Nothing), Janus.Windows.UI.CommandBars.UICommandManager)
        Try
            comandos.Commands("mnuJobsViewer").PerformClick()
            Application.DoEvents()
            Dim visor As Form = shell.MdiChildren.FirstOrDefault(Function(f) f.GetType().Name = "JobViewer")
            Assert.IsNotNull(visor)
            CollectionAssert.IsSupersetOf(Tareas(Control(Of Grid)(visor, "grxJob")), {Pendiente, Terminada, EnEjecucion})
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub JobViewerMuestraLaTareaSeleccionadaConSuProgramacion()
        Dim form As Form = ShellSession.OpenProgram("JOBVIEWER")
        Try
            Dim jobs As Grid = Control(Of Grid)(form, "grxJob")
            CollectionAssert.IsSupersetOf(Tareas(jobs), {Pendiente, Terminada, EnEjecucion})

            SeleccionarTarea(jobs, EnEjecucion)
            Assert.AreEqual("EnviarAlertas", Control(Of UnderLineLabel)(form, "UdlMetodo").Text)
            Dim programacion As DataTable = DirectCast(Control(Of Grid)(form, "grxSchedule").DataSource, DataTable)
            Assert.AreEqual("Semanal", programacion.Rows(0)("Ocurre"))
            Assert.AreEqual("Baja", programacion.Rows(0)("Prioridad"))
            Dim historial As DataTable = DirectCast(Control(Of Grid)(form, "grxHistory").DataSource, DataTable)
            Assert.AreEqual("Enviando alertas", historial.Rows(0)("Descripcion"))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ' A job requested through ExpertisApp.AsynchronousJobRequest is stored pending (JobState 0),
    ' with the assembly and class of its entity (xEntity) and its schedule; an unnamed schedule takes
    ' the job's description. The job manager then lists it among the pending jobs.
    <Test()> Public Sub UnaTareaSolicitadaQuedaPendienteConSuProgramacion()
        Dim job As New Job With {.JobDesc = "Tarea de prueba", .MethodName = "Recalcular", .Entity = "Seccion", .Priority = SchedulePriority.Highest}
        Dim request As New JobRequest(job)
        request.Schedule.Type = ScheduleType.Recurring
        request.Schedule.Occurs = ScheduleOccurs.Weekly
        request.Schedule.OccursWeeklyEvery = 1
        request.Schedule.OccursWeeklyDay = ScheduleWeeklyDay.Friday
        request.Schedule.ExecDate = New Date(2026, 3, 6, 22, 0, 0)
        request.Schedule.Priority = SchedulePriority.Highest
        Try
            Assert.IsTrue(ExpertisApp.AsynchronousJobRequest(request))

            Dim info As DataSet = ExpertisApp.GetJobInfo(job.IdJob.ToString())
            Dim stored As DataRow = info.Tables("xJob").Select("IDJob = '" & job.IdJob.ToString() & "'")(0)
            Assert.AreEqual("Expertis.Business.Negocio", stored("Assembly"))
            Assert.AreEqual("Cyrinex.Expertis.Business.Negocio.Seccion", stored("Class"))
            Assert.AreEqual(0, stored("JobState"))
            Assert.AreEqual(4, stored("Priority"))
            Dim schedule As DataRow = info.Tables("xJobSchedule").Rows(0)
            Assert.AreEqual("Tarea de prueba", schedule("ScheduleName"))
            Assert.AreEqual(1, schedule("ScheduleType"))
            Assert.AreEqual(2, schedule("Occurs"))
            Assert.AreEqual(4, schedule("WeeKlyDay"))

            Dim form As CIMnto = DirectCast(ShellSession.OpenProgram("JOBMANAGER"), CIMnto)
            Control(Of System.Windows.Forms.RadioButton)(form, "rdbPending").Checked = True
            CollectionAssert.Contains(Tareas(form.Grid), "Tarea de prueba")
        Finally
            Using Expertis.TestSupport.TestSession.EnterCall()
                Cyrinex.Expertis.Engine.DAL.AdminData.Execute("DELETE FROM xJobSchedule WHERE IdJob = '" & job.IdJob.ToString() & "'", useSystemDB:=True)
                Cyrinex.Expertis.Engine.DAL.AdminData.Execute("DELETE FROM xJob WHERE IDJob = '" & job.IdJob.ToString() & "'", useSystemDB:=True)
            End Using
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub UnaTareaDeUnaEntidadSinEnsambladoNoSeSolicita()
        Dim job As New Job With {.JobDesc = "Tarea sin ensamblado", .MethodName = "Recalcular", .Entity = "EntidadInexistente"}
        Dim ex As Exception = Assert.Catch(Of Exception)(Sub() ExpertisApp.AsynchronousJobRequest(New JobRequest(job)))
        StringAssert.Contains("EntidadInexistente", ex.Message)
        Assert.AreEqual(0, ExpertisApp.GetJobInfo(job.IdJob.ToString()).Tables("xJob").Select("IDJob = '" & job.IdJob.ToString() & "'").Length)
    End Sub

End Class
