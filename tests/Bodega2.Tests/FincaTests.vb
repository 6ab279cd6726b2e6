' 005 Bodega: the vineyard screen (Bodega > Campo > Fincas, MNTOFINCA), opened from its menu item: a
' vineyard shown and saved, the history of its characteristics, and its project copied from a model.
Partial Public Class BodegaMaestrosTests

    Private Shared Function AbrirLaLoma() As SimpleMnto
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("MNTOFINCA"), SimpleMnto)
        form.NavigateToPrimaryKey(New Object() {LaLoma})
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>La Loma shows with its parcel's surface and vines; its description changed is saved, with no history asked.</summary>
    <Test()> Public Sub FincaMuestraLaFincaYLaGuarda()
        Dim bo As New BdgFinca
        Dim form As SimpleMnto = AbrirLaLoma()
        Try
            Assert.AreEqual("F005-1", form.CurrentRow("CFinca"))
            Assert.AreEqual(7500, CDbl(form.CurrentRow("NCepas")))
            form.CurrentRow("DescFinca") = "Finca La Loma (alta)"
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "Ok"))
            Assert.AreEqual("Finca La Loma (alta)", bo.SelOnPrimaryKey(LaLoma).Rows(0)("DescFinca"))
            Assert.AreEqual(0, New BdgFincaHistorico().Filter(New GuidFilterItem("IDFinca", LaLoma)).Rows.Count)
        Finally
            Pantallas.Cerrar()
            Dim dt As DataTable = bo.SelOnPrimaryKey(LaLoma)
            dt.Rows(0)("DescFinca") = "Finca La Loma"
            bo.Update(dt)
        End Try
    End Sub

    ''' <summary>
    ''' A change of its vines, saved with "Yes" to the history question, writes the day's history row;
    ''' a clone added the same day (no field changed) asks again and, "Yes" to overwrite it, leaves
    ''' one row with the vines and the clones.
    ''' </summary>
    <Test()> Public Sub FincaGuardaSuHistoricoDelDia()
        Dim bo As New BdgFinca
        Dim historico As New BdgFincaHistorico
        Dim clones As New BdgFincaClonVariedad
        Dim form As SimpleMnto = AbrirLaLoma()
        Try
            form.CurrentRow("NCepas") = 7600
            Dim textos As List(Of String) = Pantallas.Responder(Sub() Pantallas.Comando(form, "Ok"), DialogResult.Yes)
            CollectionAssert.AreEqual(New String() {"¿Desea guardar un registro histórico para esta modificación?"}, textos)
            Dim tab As Janus.Windows.UI.Tab.UITab = Pantallas.Campo(Of Janus.Windows.UI.Tab.UITab)(form, "tspLineas")
            tab.SelectedTab = Pantallas.Campo(Of Janus.Windows.UI.Tab.UITabPage)(form, "tbpClones")
            Dim grid As Grid = Pantallas.Campo(Of Grid)(form, "grdClones")
            Pantallas.SinMensajes(Sub() Pantallas.Escribir(grid, -1, "IDClonVariedad", "B005RJ43"))
            textos = Pantallas.Responder(Sub() Pantallas.Comando(form, "Ok"), DialogResult.Yes)
            Assert.AreEqual(2, textos.Count, String.Join(" | ", textos))
            StringAssert.StartsWith("Ya existe registro de histórico", textos(1))
            Dim dt As DataTable = historico.Filter(New GuidFilterItem("IDFinca", LaLoma))
            Assert.AreEqual(1, dt.Rows.Count)
            Assert.AreEqual(Today, CDate(dt.Rows(0)("FechaMedicion")))
            Assert.AreEqual(7600, CDbl(dt.Rows(0)("NCepas")))
            Assert.AreEqual("B005VAS", dt.Rows(0)("IDPoda"))
            Assert.AreEqual("B005RJ43: 2.5 (100%)", dt.Rows(0)("Clones"))
        Finally
            Pantallas.Cerrar()
            Dim h As DataTable = historico.Filter(New GuidFilterItem("IDFinca", LaLoma))
            If h.Rows.Count > 0 Then historico.Delete(h)
            Dim c As DataTable = clones.Filter(New GuidFilterItem("IDFinca", LaLoma))
            If c.Rows.Count > 0 Then clones.Delete(c)
            Dim dt As DataTable = bo.SelOnPrimaryKey(LaLoma)
            dt.Rows(0)("NCepas") = 7500
            bo.Update(dt)
        End Try
    End Sub

    ''' <summary>La Loma's working vineyard at 110%, a change of its vines saved is refused and writes no history row.</summary>
    <Test()> Public Sub FincaConFincasDeTrabajoSobreCienNoGuardaHistorico()
        Dim sigpac As New BdgFincaSigpac
        Dim historico As New BdgFincaHistorico
        Dim dt As DataTable = sigpac.AddNewForm()
        dt.Rows(0)("IDFincaSigpac") = LaLoma
        dt.Rows(0)("IDFinca") = ParcelaAlta
        dt.Rows(0)("Porcentaje") = 110
        sigpac.Update(dt)
        Dim form As SimpleMnto = AbrirLaLoma()
        Try
            form.CurrentRow("NCepas") = 7600
            Dim textos As List(Of String) = Pantallas.Responder(Sub() Pantallas.Comando(form, "Ok"), DialogResult.Yes)
            CollectionAssert.Contains(textos, "El porcentaje total de las fincas de trabajo no puede ser mayor a 100.")
            Assert.AreEqual(0, historico.Filter(New GuidFilterItem("IDFinca", LaLoma)).Rows.Count)
        Finally
            Pantallas.Cerrar()
            Dim h As DataTable = historico.Filter(New GuidFilterItem("IDFinca", LaLoma))
            If h.Rows.Count > 0 Then historico.Delete(h)
            sigpac.Delete(sigpac.Filter(New GuidFilterItem("IDFincaSigpac", LaLoma)))
            Dim bo As New BdgFinca
            Dim f As DataTable = bo.SelOnPrimaryKey(LaLoma)
            f.Rows(0)("NCepas") = 7500
            bo.Update(f)
        End Try
    End Sub

    ''' <summary>"Crear Obra" on a vineyard with no project copies the model project chosen (B005MOD, its pruning work) into the vineyard's parent project.</summary>
    <Test()> Public Sub FincaCreaSuObraDesdeUnaObraModelo()
        Dim form As SimpleMnto = AbrirLaLoma()
        Dim obras As BusinessHelper = BusinessHelper.CreateBusinessObject("ObraCabecera")
        Dim trabajos As BusinessHelper = BusinessHelper.CreateBusinessObject("ObraTrabajo")
        Dim idObra As Object = Nothing
        Try
            Dim textos As List(Of String) = Pantallas.Accion(form, "Crear Obra",
                Function(f As Form, texto As String)
                    If TypeOf f Is Cyrinex.Expertis.Application.ERP.Bodega.frmObraPatron Then
                        Dim patron As CIMnto = DirectCast(f, CIMnto)
                        Pantallas.Comando(patron, "ExecuteQuery")
                        patron.Grid.Row = Pantallas.Fila(patron.Grid, "NObra", "B005MOD")
                        Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.Button)(f, "btnAceptar").PerformClick()
                        Return DialogResult.OK
                    End If
                    If TypeOf f Is Cyrinex.Expertis.Application.ERP.CommonClasses.FrmCopiaObra Then
                        Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.CheckBox)(f, "chkTrabajos").Checked = True
                        Return DialogResult.OK
                    End If
                    Return DialogResult.OK
                End Function)
            idObra = Pantallas.Control(Of AdvSearch)(form, "advIDObra1").Value
            Assert.AreEqual(3, textos.Count, String.Join(" | ", textos))
            StringAssert.EndsWith("generada correctamente.", textos(2))
            Dim obra As DataRow = obras.SelOnPrimaryKey(idObra).Rows(0)
            Assert.AreEqual("Modelo de campaña de viñedo", obra("DescObra"))
            Dim t As DataTable = trabajos.Filter(New NumberFilterItem("IDObra", idObra))
            CollectionAssert.AreEqual(New String() {"PODA"}, (From r As DataRow In t.Rows Select CStr(r("CodTrabajo"))).ToArray())
        Finally
            Pantallas.Cerrar()
            If idObra IsNot Nothing AndAlso Not IsDBNull(idObra) AndAlso CStr(idObra).Length > 0 Then
                Dim t As DataTable = trabajos.Filter(New NumberFilterItem("IDObra", idObra))
                If t.Rows.Count > 0 Then trabajos.Delete(t)
                obras.Delete(obras.SelOnPrimaryKey(idObra))
            End If
        End Try
    End Sub

    ''' <summary>"Crear Obra Finca" on a vineyard with no parent project asks for one first and copies nothing.</summary>
    <Test()> Public Sub FincaSinObraPadreNoCreaObraCampaña()
        Dim antes As Object = New BdgFinca().SelOnPrimaryKey(LaLoma).Rows(0)("IDObraCampaña")
        Dim form As SimpleMnto = AbrirLaLoma()
        Try
            Dim textos As List(Of String) = Pantallas.Accion(form, "Crear Obra Finca", Function(f As Form, texto As String) DialogResult.OK)
            CollectionAssert.AreEqual(New String() {"Para poder asignar una Obra Campaña a esta Finca, primero debe asignarle una Obra Padre"}, textos)
            Assert.AreEqual(antes, New BdgFinca().SelOnPrimaryKey(LaLoma).Rows(0)("IDObraCampaña"))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>"Crear Obra Finca" on a vineyard with a parent project, its campaign project to be replaced confirmed, copies the model chosen and writes the copy as the vineyard's campaign project.</summary>
    <Test()> Public Sub FincaCreaYAsignaSuObraCampaña()
        Dim bo As New BdgFinca
        Dim antes As Dictionary(Of Guid, Object) = ObrasCampaña(LaLoma)
        Dim dt As DataTable = bo.SelOnPrimaryKey(LaLoma)
        dt.Rows(0)("IDObra") = 90050100
        bo.Update(dt)
        Dim form As SimpleMnto = AbrirLaLoma()
        Try
            Dim textos As List(Of String) = Pantallas.Accion(form, "Crear Obra Finca",
                Function(f As Form, texto As String)
                    If TypeOf f Is Cyrinex.Expertis.Application.ERP.Bodega.frmSelObraPatron Then
                        Pantallas.Control(Of AdvSearch)(f, "AdvObra").Value = 90050100
                        Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.Button)(f, "btnAceptar").PerformClick()
                    End If
                    Return DialogResult.OK
                End Function)
            Assert.AreEqual(4, textos.Count, String.Join(" | ", textos))
            StringAssert.StartsWith("La Finca F005-1 ya tiene asignada una Obra Campaña", textos(0))
            Dim obra As Object = bo.SelOnPrimaryKey(LaLoma).Rows(0)("IDObraCampaña")
            Assert.AreNotEqual(antes(LaLoma), obra)
            Dim campaña As DataRow = BusinessHelper.CreateBusinessObject("ObraCabecera").SelOnPrimaryKey(obra).Rows(0)
            Assert.AreEqual("Modelo de campaña de viñedo", campaña("DescObra"))
            Assert.AreEqual(CInt(Cyrinex.Expertis.Business.BusinessEnum.enumClaseObra.Campaña), CInt(campaña("IDClase")))
        Finally
            Pantallas.Cerrar()
            RestaurarObrasCampaña(antes)
            dt = bo.SelOnPrimaryKey(LaLoma)
            dt.Rows(0)("IDObra") = DBNull.Value
            bo.Update(dt)
        End Try
    End Sub

End Class
