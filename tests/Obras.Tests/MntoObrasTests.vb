' 044 Obras: the projects screen (MGEO) opened from its menu item (Obras > Proyectos): it shows the seeded
' project P-EJ-01 and saves a change of its description; a work added below another through its "Nuevo
' Trabajo" dialog and a certification through its "Nueva Certificación" dialog are saved with the project.
<TestFixture()> Public Class MntoObrasTests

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

    <Test()> Public Sub MntoObrasMuestraElProyectoYGuardaUnCambio()
        Dim form As Cyrinex.Expertis.Application.ERP.Obras.MntoObras = AbrirObra(97800100)
        Try
            Assert.AreEqual("P-EJ-01", form.txtNObra.Text)
            Assert.AreEqual("Nave industrial", form.txtDescObra.Text)
            form.txtDescObra.Text = "Nave industrial ampliada"
            Expertis.ScreenSupport.Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("Nave industrial ampliada", New ObraCabecera().SelOnPrimaryKey(97800100).Rows(0)("DescObra"))
        Finally
            form.txtDescObra.Text = "Nave industrial"
            Expertis.ScreenSupport.Pantallas.SinMensajes(Sub() form.UpdateData())
            Expertis.ScreenSupport.Pantallas.Cerrar()
        End Try
    End Sub

    <Test()> Public Sub UnTrabajoNuevoSeGuardaConElProyecto()
        Dim IDObra As Integer = Datos.Obra()
        Dim IDPadre As Integer = Datos.Trabajo(IDObra, 10)
        Dim form As Cyrinex.Expertis.Application.ERP.Obras.MntoObras = AbrirObra(IDObra)
        Try
            ' The user clicks the works' tab: its works are listed.
            Expertis.ScreenSupport.Pantallas.SinMensajes(Sub()
                                                             form.TabObras.SelectedTab = form.TabPageTrabajos
                                                             GetType(System.Windows.Forms.Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.TabObras, New Object() {EventArgs.Empty})
                                                         End Sub)
            Assert.AreEqual(1, form.GridTrabajos.RowCount, "DIAG " & form.RecordsState.ToString & " " & form.rbtVerGrid.Checked & " " & form.TabTrabajos.SelectedTab.Key & " " & If(form.GridTrabajos.DataSource Is Nothing, "null", form.GridTrabajos.DataSource.GetType.Name & ":" & CType(form.GridTrabajos.DataSource, Object).Count.ToString))
            Dim accion As Cyrinex.Expertis.Engine.UI.Action = form.GridTrabajos.Actions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(a) a.ActionName = "Nuevo Trabajo")
            Expertis.ScreenSupport.Pantallas.Responder(Sub() accion.ActionSub.Invoke(),
                Function(f As System.Windows.Forms.Form, texto As String)
                    Dim dlg As Cyrinex.Expertis.Application.ERP.Obras.FrmAddTrabajos = TryCast(f, Cyrinex.Expertis.Application.ERP.Obras.FrmAddTrabajos)
                    If dlg Is Nothing Then Return System.Windows.Forms.DialogResult.OK
                    dlg.txtCodTrabajo.Text = "T-NUEVO"
                    dlg.txtDescTrabajo.Text = "Cimentación"
                    dlg.txtQPrev.Text = "3"
                    Return System.Windows.Forms.DialogResult.OK
                End Function)
            Expertis.ScreenSupport.Pantallas.SinMensajes(Sub() Expertis.ScreenSupport.Pantallas.Comando(form, "Ok"))
            Dim dt As DataTable = New ObraTrabajo().Filter(New NumberFilterItem("IDTrabajoPadre", IDPadre))
            Assert.AreEqual(1, dt.Rows.Count)
            Assert.AreEqual("T-NUEVO", dt.Rows(0)("CodTrabajo"))
            Assert.AreEqual(3, CDbl(dt.Rows(0)("QPrev")))
        Finally
            Expertis.ScreenSupport.Pantallas.Cerrar()
        End Try
    End Sub

    <Test()> Public Sub UnaCertificacionNuevaTieneLasLineasDeLosTrabajos()
        Dim IDObra As Integer = Datos.Obra()
        Dim IDTrabajo As Integer = Datos.Trabajo(IDObra, 100)
        Dim form As Cyrinex.Expertis.Application.ERP.Obras.MntoObras = AbrirObra(IDObra)
        Try
            Expertis.ScreenSupport.Pantallas.Accion(form, "Nueva Certificación",
                Function(f As System.Windows.Forms.Form, texto As String)
                    Dim dlg As Cyrinex.Expertis.Application.ERP.Obras.frmAddCertificacion = TryCast(f, Cyrinex.Expertis.Application.ERP.Obras.frmAddCertificacion)
                    If dlg IsNot Nothing Then dlg.txtDescCertificacion.Text = "Primera"
                    Return System.Windows.Forms.DialogResult.OK
                End Function)
            Dim dt As DataTable = New ObraCertificacion().Filter(New NumberFilterItem("IDObra", IDObra))
            Assert.AreEqual(1, dt.Rows.Count)
            Assert.AreEqual(1, CInt(dt.Rows(0)("NCertificacion")))
            Assert.AreEqual("Primera", dt.Rows(0)("DescCertificacion"))
            Dim lineas As DataTable = New ObraCertificacionTrabajo().Filter(New NumberFilterItem("IDCertificacion", dt.Rows(0)("IDCertificacion")))
            Assert.AreEqual(IDTrabajo, CInt(lineas.Rows(0)("IDTrabajo")))
        Finally
            Expertis.ScreenSupport.Pantallas.Cerrar()
        End Try
    End Sub

End Class
