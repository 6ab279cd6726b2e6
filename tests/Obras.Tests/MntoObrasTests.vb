' 044 Obras: the projects screen (MGEO) opened from its menu item (Obras > Proyectos): it shows the seeded
' project P-EJ-01 and saves a change of its description; a work added below another through its "Nuevo
' Trabajo" dialog and a certification through its "Nueva Certificación" dialog are saved with the project.
' A new work on a project without works goes to the root; a planned material line's quantity follows its
' unit quantity (typed only on a manual line) and the total; a planned expense line without its work is refused.
' An increment that another work has may be added to a work's planned materials.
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

    <Test()> Public Sub UnTrabajoNuevoEnUnProyectoSinTrabajosVaALaRaiz()
        Dim IDObra As Integer = Datos.Obra()
        Dim form As Cyrinex.Expertis.Application.ERP.Obras.MntoObras = AbrirObra(IDObra)
        Try
            Expertis.ScreenSupport.Pantallas.SinMensajes(Sub()
                                                             form.TabObras.SelectedTab = form.TabPageTrabajos
                                                             GetType(System.Windows.Forms.Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.TabObras, New Object() {EventArgs.Empty})
                                                         End Sub)
            Assert.AreEqual(0, form.GridTrabajos.RowCount)
            Dim accion As Cyrinex.Expertis.Engine.UI.Action = form.GridTrabajos.Actions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(a) a.ActionName = "Nuevo Trabajo")
            Expertis.ScreenSupport.Pantallas.Responder(Sub() accion.ActionSub.Invoke(),
                Function(f As System.Windows.Forms.Form, texto As String)
                    Dim dlg As Cyrinex.Expertis.Application.ERP.Obras.FrmAddTrabajos = TryCast(f, Cyrinex.Expertis.Application.ERP.Obras.FrmAddTrabajos)
                    If dlg Is Nothing Then Return System.Windows.Forms.DialogResult.OK
                    dlg.txtCodTrabajo.Text = "T-RAIZ"
                    dlg.txtDescTrabajo.Text = "Replanteo"
                    dlg.txtQPrev.Text = "1"
                    Return System.Windows.Forms.DialogResult.OK
                End Function)
            Expertis.ScreenSupport.Pantallas.SinMensajes(Sub() Expertis.ScreenSupport.Pantallas.Comando(form, "Ok"))
            Dim dt As DataTable = New ObraTrabajo().Filter(New NumberFilterItem("IDObra", IDObra))
            Assert.AreEqual(1, dt.Rows.Count)
            Assert.AreEqual("T-RAIZ", dt.Rows(0)("CodTrabajo"))
            Assert.IsTrue(IsDBNull(dt.Rows(0)("IDTrabajoPadre")))
        Finally
            Expertis.ScreenSupport.Pantallas.Cerrar()
        End Try
    End Sub

    <Test()> Public Sub UnaLineaDeMaterialPrevistoRecalculaSuCantidadYElTotal()
        Dim IDObra As Integer = Datos.Obra()
        Dim IDTrabajo As Integer = Datos.Trabajo(IDObra, 4)
        Datos.Fila(New ObraMaterial(), "IDLineaMaterial", Datos.NuevoID(), "IDObra", IDObra, "IDTrabajo", IDTrabajo, "CodTrabajo", CStr(IDTrabajo), "QPrevTrabajo", 4, "IDMaterial", Datos.Material, _
                   "QUnidad", 1, "QPrev", 4, "PrecioPrevMatA", 10, "ImpPrevMatA", 40, "Manual", False, "TipoIncremento", False, "Estado", 0, _
                   "UdValoracion", 1, "Dto1", 0, "Dto2", 0, "Dto3", 0, "DtoVenta1", 0, "DtoVenta2", 0, "DtoVenta3", 0, "PrecioVentaA", 0, "ImpPrevMatVentaA", 0, _
                   "MargenPrev", 0, "TipoFacturacion", 0, "Facturable", False, "Expedible", False, "Precio", 10)
        Dim form As Cyrinex.Expertis.Application.ERP.Obras.MntoObras = AbrirObra(IDObra)
        Try
            Expertis.ScreenSupport.Pantallas.SinMensajes(Sub()
                                                             form.TabObras.SelectedTab = form.TabPageTrabajos
                                                             Dim clic As Reflection.MethodInfo = GetType(System.Windows.Forms.Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                                             clic.Invoke(form.TabObras, New Object() {EventArgs.Empty})
                                                             form.TabTrabajos.TabPages("Previstos").Selected = True
                                                             clic.Invoke(form.TabTrabajos, New Object() {EventArgs.Empty})
                                                             form.TabPrevistos.TabPages("MaterialesPrev").Selected = True
                                                             clic.Invoke(form.TabPrevistos, New Object() {EventArgs.Empty})
                                                         End Sub)
            Assert.AreEqual(1, form.GridMaterialPrev.RowCount)
            ' Not a manual line: its quantity is the unit quantity times the work's, so it is not typed.
            form.GridMaterialPrev.Row = 0
            form.GridMaterialPrev.CurrentColumn = form.GridMaterialPrev.RootTable.Columns("QPrev")
            form.GridMaterialPrev.EditMode = Janus.Windows.GridEX.EditMode.EditOn
            System.Windows.Forms.Application.DoEvents()
            Assert.IsNull(form.GridMaterialPrev.EditTextBox)
            Expertis.ScreenSupport.Pantallas.SinMensajes(Sub() Expertis.ScreenSupport.Pantallas.Escribir(form.GridMaterialPrev, 0, "QUnidad", "3"))
            Assert.AreEqual(12, CDbl(form.GridMaterialPrev.Value("QPrev")))
            Assert.AreEqual(CDbl(form.GridMaterialPrev.Value("ImpPrevMatA")), CDbl(form.txtTotalPrev.Value))
        Finally
            Expertis.ScreenSupport.Pantallas.Cerrar()
        End Try
    End Sub

    <Test()> Public Sub UnaLineaDeGastoPrevistoSinTrabajoNoSeAnade()
        Dim IDObra As Integer = Datos.Obra()
        Datos.Trabajo(IDObra, 2)
        Dim form As Cyrinex.Expertis.Application.ERP.Obras.MntoObras = AbrirObra(IDObra)
        Try
            Expertis.ScreenSupport.Pantallas.SinMensajes(Sub()
                                                             form.TabObras.SelectedTab = form.TabPageTrabajos
                                                             Dim clic As Reflection.MethodInfo = GetType(System.Windows.Forms.Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                                             clic.Invoke(form.TabObras, New Object() {EventArgs.Empty})
                                                             form.TabTrabajos.TabPages("Previstos").Selected = True
                                                             clic.Invoke(form.TabTrabajos, New Object() {EventArgs.Empty})
                                                             form.TabPrevistos.TabPages("GastosPrev").Selected = True
                                                             clic.Invoke(form.TabPrevistos, New Object() {EventArgs.Empty})
                                                         End Sub)
            Dim textos As List(Of String) = Expertis.ScreenSupport.Pantallas.Responder(Sub() Expertis.ScreenSupport.Pantallas.Escribir(form.GridGastosPrev, -1, "QUnidad", "2"), System.Windows.Forms.DialogResult.OK)
            Assert.That(textos, Has.Some.Contains("El Trabajo es un dato obligatorio."))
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

    <Test()> Public Sub UnIncrementoDeOtroTrabajoNoImpideElMismoEnEste()
        Dim IDObra As Integer = Datos.Obra()
        Dim IDTrabajo As Integer = Datos.Trabajo(IDObra, 4)
        Dim IDOtro As Integer = Datos.Trabajo(IDObra, 2)
        Dim IDIncremento As Integer = Datos.Trabajo(IDObra, 1)
        For Each linea As Object() In {New Object() {IDTrabajo, False, DBNull.Value}, New Object() {IDOtro, True, IDIncremento}}
            Datos.Fila(New ObraMaterial(), "IDLineaMaterial", Datos.NuevoID(), "IDObra", IDObra, "IDTrabajo", linea(0), "CodTrabajo", CStr(linea(0)), "QPrevTrabajo", 4, "IDMaterial", Datos.Material, _
                       "QUnidad", 1, "QPrev", 4, "PrecioPrevMatA", 10, "ImpPrevMatA", 40, "Manual", False, "TipoIncremento", linea(1), "IDTrabajoIncremento", linea(2), "Estado", 0, _
                       "UdValoracion", 1, "Dto1", 0, "Dto2", 0, "Dto3", 0, "DtoVenta1", 0, "DtoVenta2", 0, "DtoVenta3", 0, "PrecioVentaA", 0, "ImpPrevMatVentaA", 0, _
                       "MargenPrev", 0, "TipoFacturacion", 0, "Facturable", False, "Expedible", False, "Precio", 10)
        Next
        Dim form As Cyrinex.Expertis.Application.ERP.Obras.MntoObras = AbrirObra(IDObra)
        Try
            Expertis.ScreenSupport.Pantallas.SinMensajes(Sub()
                                                             form.TabObras.SelectedTab = form.TabPageTrabajos
                                                             Dim clic As Reflection.MethodInfo = GetType(System.Windows.Forms.Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                                             clic.Invoke(form.TabObras, New Object() {EventArgs.Empty})
                                                             form.TabTrabajos.TabPages("Previstos").Selected = True
                                                             clic.Invoke(form.TabTrabajos, New Object() {EventArgs.Empty})
                                                             form.TabPrevistos.TabPages("MaterialesPrev").Selected = True
                                                             clic.Invoke(form.TabPrevistos, New Object() {EventArgs.Empty})
                                                         End Sub)
            ' The increment the other work has is added to this one's planned materials.
            Expertis.ScreenSupport.Pantallas.SinMensajes(Sub()
                                                             Dim g As Janus.Windows.GridEX.GridEX = form.GridMaterialPrev
                                                             g.Row = -1
                                                             g.SetValue("IDTrabajo", IDTrabajo)
                                                             g.SetValue("CodTrabajo", CStr(IDTrabajo))
                                                             g.SetValue("IDTrabajoIncremento", IDIncremento)
                                                             g.SetValue("TipoIncremento", True)
                                                             g.UpdateData()
                                                             System.Windows.Forms.Application.DoEvents()
                                                         End Sub)
            Dim dt As DataTable = Expertis.ScreenSupport.Pantallas.Datos(form.GridMaterialPrev)
            Assert.AreEqual(1, dt.Select("IDTrabajo = " & IDTrabajo & " AND IDTrabajoIncremento = " & IDIncremento).Length)
        Finally
            Expertis.ScreenSupport.Pantallas.Cerrar()
        End Try
    End Sub

    <Test()> Public Sub UnSubtipoSinInversionNoLoEsPorLaInversionDeOtroSubtipo()
        ' ObraSubtipoTrabajo.ObtenerTrabajoEsInversion, with an investment work of no subtype on a vineyard's project over the day.
        Dim tipo As String = NuevoCodigo("T"), subtipo As String = NuevoCodigo("S"), idObra As Integer = NuevoID()
        Fila(New ObraTipoTrabajo(), "IDTipoObra", "GEN", "IDTipoTrabajo", tipo, "DescTipoTrabajo", "Tipo " & tipo)
        Fila(New ObraSubtipoTrabajo(), "IDTipoObra", "GEN", "IDTipoTrabajo", tipo, "IDSubtipoTrabajo", subtipo, "DescSubtipoTrabajo", "Subtipo " & subtipo, "Inversion", False)
        Fila(New ObraCabecera(), "IDObra", idObra, "NObra", "T" & idObra, "DescObra", "Finca " & idObra, "IDCliente", Cliente, "IDTipoObra", "GEN", _
             "TipoMnto", 0, "Estado", 0, "Nivel", 0, "IDFinca", Guid.NewGuid())
        Fila(New ObraTrabajo(), "IDTrabajo", NuevoID(), "IDObra", idObra, "CodTrabajo", "INV", "DescTrabajo", "Plantación", "Nivel", 0, "Secuencia", 10, _
             "TipoLinea", 0, "Estado", 0, "IDTipoObra", "GEN", "Inversion", True, "FechaInicio", #3/1/2031#, "FechaFin", #3/31/2031#)
        Dim e As New ObraSubtipoTrabajo.stObtenerTrabajoInversion
        e.IDTipoObra = "GEN" : e.IDTipoTrabajo = tipo : e.IDSubtipoTrabajo = subtipo : e.FechaInicioTrabajo = #3/10/2031#
        Assert.IsFalse(Tarea(Of ObraSubtipoTrabajo.stObtenerTrabajoInversion, Boolean)(AddressOf ObraSubtipoTrabajo.ObtenerTrabajoEsInversion, e))
    End Sub

End Class
