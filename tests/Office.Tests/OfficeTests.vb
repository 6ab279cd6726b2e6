' 165 IntegracionOffice and 133 GlobalActionsOffice: the CRM's activities, contact persons and the
' works' tasks synchronised with Outlook (the stand-in in stubs/Outlook keeps what it is given and is
' read back through Outlook's own members), and 026's salesperson calendars, whose action runs it.
' The fixture links the admin user to the seeded salesperson VEN01 and adds, for today, an activity
' of the company EMP260001 and a task of a work of VEN01.
<TestFixture()> Public Class OfficeTests

    Private Const Actividad As Integer = 165001
    Private Const Obra As Integer = 165001
    Private Const Tarea As Integer = 165001

    Private Shared Sub Sql(ByVal texto As String)
        Using TestSession.EnterCall()
            AdminData.Execute(texto, ExecuteCommand.ExecuteNonQuery, False)
        End Using
    End Sub

    Private Shared Sub Limpiar()
        Sql("DELETE FROM tbEmpresaActividad WHERE IDActividad = 165001")
        Sql("DELETE FROM tbObraTarea WHERE IDTarea = 165001")
        Sql("DELETE FROM tbObraCabecera WHERE IDObra = 165001")
        Sql("DELETE FROM tbMaestroTipoTarea WHERE IDTipoTarea = 'OFXINST'")
        Sql("DELETE FROM tbParametro WHERE IDParametro = 'CRMOUTLOOK'")
        Sql("UPDATE tbMaestroOperario SET IDUsuario = NULL WHERE IDOperario = 'VEN01'")
    End Sub

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
        Limpiar()
        ' The admin user's operator is VEN01 alone (another fixture may have given the user one of its own).
        Sql("UPDATE tbMaestroOperario SET IDUsuario = NULL WHERE IDUsuario = 'c0000000-0000-0000-0000-000000000001'")
        Sql("UPDATE tbMaestroOperario SET IDUsuario = 'c0000000-0000-0000-0000-000000000001' WHERE IDOperario = 'VEN01'")
        Sql("INSERT INTO tbEmpresaActividad (IDActividad, IDEmpresa, IDPersona, IDOperario, IDTipoActividad, IDSituacionActividad, Fecha, FechaAlta, Hora, Texto, Duracion) " &
            "VALUES (165001, 'EMP260001', 260101, 'VEN01', 'VIS', 'PTE', CURRENT_DATE, CURRENT_DATE, '09:30', 'Revisión del pedido', 1.5)")
        Sql("INSERT INTO tbMaestroTipoTarea (IDTipoTarea, DescTipoTarea) VALUES ('OFXINST', 'Instalación')")
        Sql("INSERT INTO tbObraCabecera (IDObra, NObra, DescObra) VALUES (165001, 'OB165001', 'Reforma nave')")
        Sql("INSERT INTO tbObraTarea (IDTarea, IDObra, IDTrabajo, IDOperario, IDTipoTarea, FechaInicioPrev, FechaFinPrev, Texto, Prioridad) " &
            "VALUES (165001, 165001, 165001, 'VEN01', 'OFXINST', CURRENT_DATE + time '08:00', CURRENT_DATE + time '14:00', 'Montar cuadro', 2)")
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        Try
            Limpiar()
        Finally
            ShellSession.Close()
        End Try
    End Sub

    <TearDown()> Public Sub CerrarPantallas()
        Pantallas.Cerrar()
        ' Outlook's calendar is left empty for the next test.
        For Each cita As Ol.AppointmentItem In Citas()
            cita.Delete()
        Next
    End Sub

    ''' <summary>The appointments of the user's Outlook calendar.</summary>
    Private Shared Function Citas() As List(Of Ol.AppointmentItem)
        Dim items As Ol.Items = New Ol.Application().GetNamespace("MAPI").GetDefaultFolder(Ol.OlDefaultFolders.olFolderCalendar).Items
        Dim lista As New List(Of Ol.AppointmentItem)
        Dim cita As Object = items.GetFirst()
        Do Until cita Is Nothing
            lista.Add(DirectCast(cita, Ol.AppointmentItem))
            cita = items.GetNext()
        Loop
        Return lista
    End Function

    ''' <summary>The appointments linked to this activity or task (their IDAppointment).</summary>
    Private Shared Function CitasDe(ByVal id As Integer) As List(Of Ol.AppointmentItem)
        Return Citas().Where(Function(c) c.UserProperties.Item("IDAppointment") IsNot Nothing AndAlso
                                         CInt(c.UserProperties.Item("IDAppointment").Value) = id).ToList()
    End Function

    Private Shared Function Registro(ByVal campo As String, ByVal valor As Object) As DataTable
        Dim dt As New DataTable
        dt.Columns.Add(campo, valor.GetType())
        dt.Rows.Add(valor)
        Return dt
    End Function

    ' Yes to the question, OK to the messages; the texts shown.
    Private Shared Function Confirmar(ByVal accion As System.Action) As List(Of String)
        Return Pantallas.Responder(accion, DialogResult.Yes)
    End Function

    <Test()> Public Sub CalendarioVendedorMuestraSusActividadesYLasSincronizaConOutlook()
        Dim form As Form = Pantallas.Abrir("CALVEND")
        Pantallas.Campo(Of Object)(form, "AdvIDOperario").Value = "VEN01"
        Pantallas.SinMensajes(Sub() DirectCast(form, CIMntoBase).Execute())
        Dim dt As DataTable = DirectCast(Pantallas.Campo(Of Janus.Windows.Schedule.Schedule)(form, "SchdTareas").DataSource, DataTable)
        Assert.AreEqual(1, dt.Select("IDActividad = 260201").Length, "la actividad sembrada de VEN01")

        Dim textos As List(Of String) = Pantallas.Accion(DirectCast(form, FormBase), "Sincronizar con Outlook", Function(f, t) DialogResult.Yes)
        Assert.That(textos.Last(), Does.Contain("finalizada"))

        ' Today's activity of the user's salesperson is now an appointment: "type - company", from its
        ' time for Duracion hours, with its text.
        Dim cita As Ol.AppointmentItem = CitasDe(Actividad).Single()
        Assert.AreEqual("Visita - Talleres Norte", cita.Subject)
        Assert.AreEqual(Date.Today.AddHours(9.5), cita.Start)
        Assert.AreEqual(Date.Today.AddHours(11), cita.End)
        Assert.AreEqual("Revisión del pedido", cita.Body)
    End Sub

    <Test()> Public Sub CalendarioDeCitasMuestraLasActividadesDelDia()
        Dim form As Form = Pantallas.Abrir("CICALCITASVENDEDOR")
        Dim dt As DataTable = DirectCast(Pantallas.Campo(Of Janus.Windows.Schedule.Schedule)(form, "SchdTareas").DataSource, DataTable)
        Dim fila As DataRow = dt.Select("IDActividad = " & Actividad).Single()
        Assert.AreEqual(Date.Today.AddHours(9.5), fila("FechaCalendario"))
        Assert.AreEqual(Date.Today.AddHours(11), fila("FechaCalendarioFin"))
    End Sub

    ' The companies' screen's action, its dialog answered: the account's activities and its contact persons.
    <Test()> Public Sub SincronizarCuentaLlevaSusActividadesYSusPersonasDeContacto()
        Dim respuesta As Func(Of System.Windows.Forms.Form, String, DialogResult) =
            Function(f As System.Windows.Forms.Form, t As String) As DialogResult
                If TypeOf f Is frmConfigSincronizacionCuenta Then
                    Pantallas.Control(Of System.Windows.Forms.RadioButton)(f, "optActividadesCuenta").Checked = True
                    Pantallas.Control(Of System.Windows.Forms.RadioButton)(f, "optPersonasContactoCuenta").Checked = True
                End If
                Return DialogResult.OK
            End Function
        ' The companies' screen holds the action (its program row's action), run on the seeded company.
        Dim form As FormBase = DirectCast(Pantallas.Abrir("MNTEMPRESA"), FormBase)
        Dim accion As ActionInfo = form.FormActions.OfType(Of ActionInfo)().Single(Function(a) a.ClassName.EndsWith(".ActionSincronizarCuentas"))
        Dim textos As List(Of String) = Pantallas.Responder(
            Sub() accion.Execute(form.EntityName, Guid.Empty, Registro("IDEmpresa", "EMP260001")), respuesta)
        Assert.That(textos.Last(), Does.Contain("finalizada"))

        Assert.AreEqual(1, CitasDe(Actividad).Count)
        Dim contactos As Ol.Items = New Ol.Application().GetNamespace("MAPI").GetDefaultFolder(Ol.OlDefaultFolders.olFolderContacts).Items
        Dim elena As Ol.ContactItem = DirectCast(contactos.Find("[FirstName]='Elena' and [CompanyName]='Talleres Norte'"), Ol.ContactItem)
        Assert.IsNotNull(elena)
        Assert.AreEqual("Martín", elena.LastName)
        Assert.AreEqual("944000011", elena.BusinessTelephoneNumber)
        ' The other company's person is not the account's.
        Assert.IsNull(contactos.Find("[FirstName]='Pablo'"))
    End Sub

    ' The visits' query holds the action; an activity already in the calendar is not added again.
    <Test()> Public Sub SincronizarActividadNoLaDuplica()
        Dim form As FormBase = DirectCast(Pantallas.Abrir("CIVISITAS"), FormBase)
        Dim accion As ActionInfo = form.FormActions.OfType(Of ActionInfo)().Single(Function(a) a.ClassName.EndsWith(".AccionSincronizarActividad"))
        Confirmar(Sub() accion.Execute(form.EntityName, Guid.Empty, Registro("IDActividad", Actividad)))
        Assert.AreEqual(1, CitasDe(Actividad).Count)
        Confirmar(Sub() accion.Execute(form.EntityName, Guid.Empty, Registro("IDActividad", Actividad)))
        Assert.AreEqual(1, CitasDe(Actividad).Count)
    End Sub

    ' With the automatic synchronisation on (CRMOUTLOOK), the manual one is refused.
    <Test()> Public Sub SincronizarActividadRehusaConLaSincronizacionAutomatica()
        Sql("INSERT INTO tbParametro (IDParametro, Valor) VALUES ('CRMOUTLOOK', 'S')")
        Try
            Dim textos As List(Of String) = Confirmar(Sub() Call New AccionSincronizarActividad().Execute("EmpresaActividad", Guid.Empty, Registro("IDActividad", Actividad)))
            Assert.That(textos.Single(), Does.Contain("automática está activada"))
            Assert.AreEqual(0, CitasDe(Actividad).Count)
        Finally
            Sql("DELETE FROM tbParametro WHERE IDParametro = 'CRMOUTLOOK'")
        End Try
    End Sub

    ' A work's task becomes an appointment; edited later in Outlook, the edit goes back to the task;
    ' once the task is gone, its appointment is taken out of the calendar.
    <Test()> Public Sub SincronizarTareasDeUnaObra()
        Confirmar(Sub() ActionSincronizarTarea.SincronizarTareasProyecto(Obra))
        Dim cita As Ol.AppointmentItem = CitasDe(Tarea).Single()
        Assert.AreEqual("Instalación - Reforma nave", cita.Subject)
        Assert.AreEqual(Date.Today.AddHours(8), cita.Start)
        Assert.AreEqual(Ol.OlImportance.olImportanceHigh, cita.Importance)

        Threading.Thread.Sleep(20)
        cita.Start = Date.Today.AddHours(10)
        cita.End = Date.Today.AddHours(16)
        cita.Body = "Montar cuadro y probar"
        cita.Save()
        Confirmar(Sub() ActionSincronizarTarea.SincronizarTareasProyecto(Obra))
        Dim fila As DataRow = New DataEngine().Filter("tbObraTarea", New NumberFilterItem("IDTarea", Tarea)).Rows(0)
        Assert.AreEqual(Date.Today.AddHours(10), fila("FechaInicioPrev"))
        Assert.AreEqual("Montar cuadro y probar", fila("Texto"))
        Assert.AreEqual(1, CitasDe(Tarea).Count)

        Sql("UPDATE tbObraTarea SET IDObra = NULL WHERE IDTarea = 165001")
        Try
            Confirmar(Sub() ActionSincronizarTarea.SincronizarTareasProyecto(Obra))
            Assert.AreEqual(0, CitasDe(Tarea).Count)
        Finally
            Sql("UPDATE tbObraTarea SET IDObra = 165001 WHERE IDTarea = 165001")
        End Try
    End Sub

    ' The projects' screen (044's MGEO) holds the tasks' synchronisation as its action row.
    <Test()> Public Sub LosProyectosSincronizanSusTareasDesdeSuAccion()
        Dim form As FormBase = Nothing
        Pantallas.Responder(Sub() form = DirectCast(ShellSession.OpenProgram("MGEO"), FormBase), DialogResult.OK)
        Dim accion As ActionInfo = form.FormActions.OfType(Of ActionInfo)().Single(Function(a) a.ClassName.EndsWith(".ActionSincronizarTarea"))
        Dim textos As List(Of String) = Confirmar(Sub() accion.Execute(form.EntityName, form.ProgramInfo.ProgramID, Registro("IDObra", Obra)))
        Assert.That(textos.Last(), Does.Contain("finalizada"))
        Assert.AreEqual(1, CitasDe(Tarea).Count)
    End Sub

End Class
