' 044 Obras, the projects screen (MGEO): a work's progress periods made from its progress tab's menu (one a
' month from the work's start to its end, each with its share of the work's planned quantity), a client
' certification's quantity taken as the real progress of its month's period, and the periods redone (the gap
' between planned and certified progress put in a new period); in the certifications grid a number another
' certification of the project has is refused.
<TestFixture()> Public Class MntoObrasAvanceTests

    <OneTimeSetUp()> Public Sub Abrir()
        Expertis.ScreenSupport.ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        Expertis.ScreenSupport.ShellSession.Close()
    End Sub

    Private Shared Function AbrirObra(ByVal IDObra As Integer) As Cyrinex.Expertis.Application.ERP.Obras.MntoObras
        Dim form As Cyrinex.Expertis.Application.ERP.Obras.MntoObras = DirectCast(Expertis.ScreenSupport.Pantallas.Abrir("MGEO"), Cyrinex.Expertis.Application.ERP.Obras.MntoObras)
        Expertis.ScreenSupport.Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {IDObra}))
        Return form
    End Function

    Private Shared Sub Pestana(ByVal tab As Janus.Windows.UI.Tab.UITab, ByVal clave As String)
        tab.TabPages(clave).Selected = True
        GetType(System.Windows.Forms.Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(tab, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>The works tree's first node of a work.</summary>
    Private Shared Function Nodo(ByVal nodos As System.Windows.Forms.TreeNodeCollection) As System.Windows.Forms.TreeNode
        For Each n As System.Windows.Forms.TreeNode In nodos
            If n.Tag IsNot Nothing AndAlso n.Tag.GetType().Name = "TagTrabajo" Then Return n
            Dim hijo As System.Windows.Forms.TreeNode = Nodo(n.Nodes)
            If hijo IsNot Nothing Then Return hijo
        Next
        Return Nothing
    End Function

    Private Shared Function Avance(ByVal IDTrabajo As Integer) As DataTable
        Dim dt As DataTable = New ObraTrabajoAvance().Filter(New NumberFilterItem("IDTrabajo", IDTrabajo), "Periodo")
        dt.TableName = New ObraTrabajoAvance().Entity
        Return dt
    End Function

    <Test()> Public Sub LosPeriodosDeAvanceSeGeneranYSeRehacen()
        Dim IDObra As Integer = Datos.Obra()
        Dim IDTrabajo As Integer = Datos.Trabajo(IDObra, 300)
        Dim dt As DataTable = New ObraTrabajo().SelOnPrimaryKey(IDTrabajo)
        dt.Rows(0)("FechaInicio") = #1/1/2024#
        dt.Rows(0)("FechaFin") = #3/31/2024#
        dt.TableName = New ObraTrabajo().Entity
        Using TestSession.EnterCall()
            BusinessHelper.UpdateTable(dt)
        End Using
        Dim form As Cyrinex.Expertis.Application.ERP.Obras.MntoObras = AbrirObra(IDObra)
        Try
            Expertis.ScreenSupport.Pantallas.SinMensajes(Sub()
                                                             Pestana(form.TabObras, "Trabajos")
                                                             form.TvwTrabajos.SelectedNode = Nodo(form.TvwTrabajos.Nodes)
                                                             Pestana(form.TabTrabajos, "Avance")
                                                             form.cbxTipoPeriodo.Value = enumcpPeriodo.Mensual
                                                             form.txtPeriodo.Text = "1"
                                                             form.mnuADDPeriodosAvance1.PerformClick()
                                                         End Sub)
            Dim periodos As DataTable = Avance(IDTrabajo)
            Assert.AreEqual(3, periodos.Rows.Count, "January, February and March")
            Assert.AreEqual(#2/29/2024#, CDate(periodos.Rows(1)("FechaFin")))
            Assert.AreEqual(100, CDbl(periodos.Rows(2)("AvancePrevisto")), 0.000001, "300 over 3")

            ' A client certification of 60 made in January is January's real progress; of its 100 planned,
            ' the 40 left go to a new period.
            Dim cert As DataTable = New ObraCertificacion().SelOnPrimaryKey(Datos.Certificacion(IDObra, 1))
            Datos.LineaCertificacion(CInt(cert.Rows(0)("IDCertificacion")), IDObra, IDTrabajo, 300, 60)
            cert.Rows(0)("FechaCreacion") = #1/15/2024#
            cert.TableName = New ObraCertificacion().Entity
            Using TestSession.EnterCall()
                BusinessHelper.UpdateTable(cert)
            End Using
            Expertis.ScreenSupport.Pantallas.SinMensajes(Sub() form.mnuActualizarAvanceReal1.PerformClick())
            Assert.AreEqual(60, CDbl(Avance(IDTrabajo).Rows(0)("AvanceRealCliente")), 0.000001)
            Dim textos As List(Of String) = Expertis.ScreenSupport.Pantallas.Responder(Sub() form.mnuRehacerPeriodos1.PerformClick(),
                Function(f As System.Windows.Forms.Form, texto As String)
                    Dim dlg As Cyrinex.Expertis.Application.ERP.Obras.frmRehacerPeriodos = TryCast(f, Cyrinex.Expertis.Application.ERP.Obras.frmRehacerPeriodos)
                    If dlg IsNot Nothing Then dlg.cmbAccion.SelectedIndex = AvanceTrabajo.dataRehacerPeriodos.enumRehacerPeriodos.CrearNuevoPeriodo
                    Return System.Windows.Forms.DialogResult.OK
                End Function)
            Assert.AreEqual(New List(Of String) From {"Rehacer Periodos"}, textos)
            periodos = Avance(IDTrabajo)
            Assert.AreEqual(4, periodos.Rows.Count)
            Assert.AreEqual(40, CDbl(periodos.Rows(3)("AvancePrevisto")), 0.000001)
            Assert.AreEqual(#4/1/2024#, CDate(periodos.Rows(3)("FechaInicio")))
        Finally
            Expertis.ScreenSupport.Pantallas.Cerrar()
        End Try
    End Sub

    ' Yearly periods: a work within one calendar year has one period (none would leave it without progress).
    <Test()> Public Sub UnTrabajoDeUnSoloAnoTieneUnPeriodoAnual()
        Dim data As New AvanceTrabajo.dataGeneraPeriodos(0, #1/1/2024#, #12/31/2024#, enumcpPeriodo.Anual, 1)
        Assert.AreEqual(1, Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of AvanceTrabajo.dataGeneraPeriodos, Integer)(AddressOf AvanceTrabajo.CalcularPeriodoFinal, data))
    End Sub

    <Test()> Public Sub UnaCertificacionNoTomaElNumeroDeOtraDelProyecto()
        Dim IDObra As Integer = Datos.Obra()
        Datos.Certificacion(IDObra, 1)
        Dim IDSegunda As Integer = Datos.Certificacion(IDObra, 2)
        Dim form As Cyrinex.Expertis.Application.ERP.Obras.MntoObras = AbrirObra(IDObra)
        Try
            Expertis.ScreenSupport.Pantallas.SinMensajes(Sub() Pestana(form.TabObras, "Certificacion"))
            Dim fila As Integer = Expertis.ScreenSupport.Pantallas.Fila(form.GridCertificacion, "NCertificacion", "2")
            Dim textos As List(Of String) = Expertis.ScreenSupport.Pantallas.Responder(Sub() Expertis.ScreenSupport.Pantallas.Escribir(form.GridCertificacion, fila, "NCertificacion", "1"), System.Windows.Forms.DialogResult.OK)
            Assert.That(textos, Has.Some.Contains("Ya existe la certificación 1 en el proyecto."))
            Dim dt As DataTable = If(TryCast(form.GridCertificacion.DataSource, DataTable), TryCast(form.GridCertificacion.DataSource, DataView)?.Table)
            Assert.AreEqual(2, CInt(dt.Select("IDCertificacion = " & IDSegunda)(0)("NCertificacion")))
        Finally
            Expertis.ScreenSupport.Pantallas.Cerrar()
        End Try
    End Sub

End Class
