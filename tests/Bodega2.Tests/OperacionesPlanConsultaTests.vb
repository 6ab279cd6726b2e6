' 005 Bodega: the planned operations' query (Bodega > Operaciones > BDGCIOPERPL) on the side-panel operation
' control BdgCtrlOperacionGrafico. OPP098-D1 and OPP098-D2 (98_005_BodegaPlanDiagrama) rack T98 from D098A to D098B,
' OPP098-M1 (99_005_BodegaPlanConfirmacionMasiva) into D098M.
Partial Public Class BodegaMaestrosTests

    Private Shared Function ConsultaPlanificadas() As CIMnto
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCIOPERPL"), CIMnto)
        Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
        Return form
    End Function

    Private Shared Function AccionGrid(ByVal form As CIMnto, ByVal nombre As String) As List(Of String)
        Dim a As Cyrinex.Expertis.Engine.UI.Action = form.Grid.Actions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(x) x.ActionName = nombre)
        Return Pantallas.Responder(Sub() a.ActionSub.Invoke())
    End Function

    ''' <summary>The query shows the plan, and confirming it creates its real operation, which racks the wine into D098B, and marks the plan confirmed.</summary>
    <Test()> Public Sub ConsultaDePlanificadasConfirmaLaOperacion()
        Dim form As CIMnto = ConsultaPlanificadas()
        Try
            form.Grid.Row = Pantallas.Fila(form.Grid, "NOperacionPlan", "OPP098-D1")
            Dim textos As List(Of String) = AccionGrid(form, "Confirmar Operación")
            Dim plan As DataRow = New Cyrinex.Expertis.Business.Negocio.BdgOperacionPlan().SelOnPrimaryKey("OPP098-D1").Rows(0)
            Assert.AreEqual(CInt(Cyrinex.Expertis.Business.Bodega.BdgEstadoOperacionPlan.Confirmado), CInt(plan("Estado")), String.Join(" | ", textos))
            Dim nOperacion As String = CStr(plan("NOperacion"))
            StringAssert.Contains(nOperacion, String.Join(" | ", textos))
            Dim destino As DataTable = New Cyrinex.Expertis.Engine.BE.DataEngine().Filter("frmBdgOperacionVinoDestino", New Cyrinex.Expertis.Engine.FilterItem("NOperacion", nOperacion))
            CollectionAssert.AreEqual(New String() {"D098B"}, destino.AsEnumerable().Select(Function(r) CStr(r("IDDeposito"))).ToArray())
            Dim enD098B As DataTable = New Cyrinex.Expertis.Engine.BE.DataEngine().Filter("tbBdgDepositoVino", New Cyrinex.Expertis.Engine.FilterItem("IDDeposito", "D098B"))
            Assert.AreEqual(300, CDbl(enD098B.Rows(0)("Cantidad")))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>"Confirmación masiva" confirms the ticked plan OPP098-M1 (99_005_BodegaPlanConfirmacionMasiva): its real operation racks the wine into D098M.</summary>
    <Test()> Public Sub ConfirmacionMasivaConfirmaLaPlanificadaMarcada()
        Dim form As CIMnto = ConsultaPlanificadas()
        Try
            Pantallas.Marcar(form, "NOperacionPlan", "OPP098-M1")
            Dim textos As List(Of String) = Pantallas.Accion(form, "Confirmación masiva", Function(f, texto) DialogResult.OK)
            Dim plan As DataRow = New Cyrinex.Expertis.Business.Negocio.BdgOperacionPlan().SelOnPrimaryKey("OPP098-M1").Rows(0)
            Assert.AreEqual(CInt(Cyrinex.Expertis.Business.Bodega.BdgEstadoOperacionPlan.Confirmado), CInt(plan("Estado")), String.Join(" | ", textos))
            StringAssert.Contains(CStr(plan("NOperacion")), String.Join(" | ", textos))
            Dim enD098M As DataTable = New Cyrinex.Expertis.Engine.BE.DataEngine().Filter("tbBdgDepositoVino", New Cyrinex.Expertis.Engine.FilterItem("IDDeposito", "D098M"))
            Assert.AreEqual(100, CDbl(enD098M.Rows(0)("Cantidad")))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>"Mostrar Operación Planificada" shows the plan in the side panel's control, whose Guardar saves a change of its text.</summary>
    <Test()> Public Sub ConsultaDePlanificadasMuestraLaOperacionEnElPanelYLaGuarda()
        Dim form As CIMnto = ConsultaPlanificadas()
        Try
            form.Grid.Row = Pantallas.Fila(form.Grid, "NOperacionPlan", "OPP098-D2")
            Pantallas.SinMensajes(Sub() AccionGrid(form, "Mostrar Operación Planificada"))
            Dim ctrl As Cyrinex.Expertis.Application.ERP.Bodega.BdgCtrlOperacionGrafico = Pantallas.Campo(Of Cyrinex.Expertis.Application.ERP.Bodega.BdgCtrlOperacionGrafico)(form, "BdgCtrlOperacionGraficoPlan")
            CollectionAssert.AreEqual(New String() {"D098A"}, Pantallas.Columna(ctrl.GridOrigen, "IDDeposito"))
            CollectionAssert.AreEqual(New String() {"D098B"}, Pantallas.Columna(ctrl.GridDestino, "IDDeposito"))
            ctrl.CurrentRow("Texto") = "Revisado en la consulta"
            Pantallas.SinMensajes(Sub() Pantallas.Campo(Of ToolStripButton)(ctrl, "TsbGuardar").PerformClick())
            Assert.AreEqual("Revisado en la consulta", New Cyrinex.Expertis.Business.Negocio.BdgOperacionPlan().SelOnPrimaryKey("OPP098-D2").Rows(0)("Texto"))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>The side panel's control starts a new planned operation of a type and date, and its Guardar saves it as a new plan.</summary>
    <Test()> Public Sub ElControlDelPanelCreaUnaOperacionPlanificadaNueva()
        Dim form As CIMnto = ConsultaPlanificadas()
        Try
            form.Grid.Row = Pantallas.Fila(form.Grid, "NOperacionPlan", "OPP098-D2")
            Pantallas.SinMensajes(Sub() AccionGrid(form, "Mostrar Operación Planificada"))
            Dim ctrl As Cyrinex.Expertis.Application.ERP.Bodega.BdgCtrlOperacionGrafico = Pantallas.Campo(Of Cyrinex.Expertis.Application.ERP.Bodega.BdgCtrlOperacionGrafico)(form, "BdgCtrlOperacionGraficoPlan")
            Pantallas.SinMensajes(Sub() ctrl.AddNew(Cyrinex.Expertis.Business.BusinessEnum.BdgClaseOperacion.Plan, "B005TRA", New Date(2026, 7, 9), True))
            Pantallas.SinMensajes(Sub() Pantallas.Campo(Of ToolStripButton)(ctrl, "TsbGuardar").PerformClick())
            Dim nuevos As List(Of DataRow) = New Cyrinex.Expertis.Business.Negocio.BdgOperacionPlan().Filter().AsEnumerable().Where(Function(r) CDate(r("Fecha")).Date = New Date(2026, 7, 9)).ToList()
            Assert.AreEqual(1, nuevos.Count)
            Assert.AreEqual("B005TRA", nuevos(0)("IDTipoOperacion"))
            Assert.AreEqual(CInt(Cyrinex.Expertis.Business.Bodega.BdgEstadoOperacionPlan.Planificado), CInt(nuevos(0)("Estado")))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
