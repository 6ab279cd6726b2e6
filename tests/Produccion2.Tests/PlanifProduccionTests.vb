' 050 PlanifProduccion: the production planning (Producción > Planificación) over the made desk
' P50-MESA (none in stock; one assembly operation of 30 minutes a unit at centre P50CEN) with the open
' sales order PV-P50-1 of 12, and the master production plan P50-PMP
' (db/app/seed/51_050_PlanifProduccion.sql).
<TestFixture()> Public Class PlanifProduccionPantallasTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    Private Shared ReadOnly Property Usuario() As Guid
        Get
            Return Cyrinex.Expertis.Engine.UI.ExpertisApp.Token.UserID
        End Get
    End Property

    ''' <summary>The session user's production parameters as the launch dialog stores them: the open sales orders planned.</summary>
    Private Shared Sub Parametros()
        Dim bo As New ParamPlanifFabricacion
        Dim dt As DataTable = bo.SelOnPrimaryKey(Usuario)
        If dt.Rows.Count = 0 Then
            dt = bo.AddNew()
            dt.Rows.Add(dt.NewRow())
            dt.Rows(0)("IDUsuario") = Usuario
        End If
        For Each kv In New Dictionary(Of String, Object) From {{"IncluirPedidosVenta", 1}, {"IncluirOFs", 0}, {"IncluirOFsIntermedios", 0}, _
            {"IncluirProgramasVenta", 0}, {"IncluirPrevisionesVenta", 0}, {"DiasAgrupacion", 0}, {"FechaHasta", DBNull.Value}, {"Pec", 0}, _
            {"ConsiderarLote", 0}, {"StockSeguridad", 0}, {"PorcentajeRechazo", 0}}
            dt.Rows(0)(kv.Key) = kv.Value
        Next
        bo.Update(dt)
    End Sub

    ''' <summary>The user's planned need of the desk for the seeded sales order.</summary>
    Private Shared Function NecesidadDelPedido() As DataRow
        Dim f As New Filter
        f.Add(New GuidFilterItem("IDUsuario", Usuario))
        f.Add(New StringFilterItem("IDArticulo", "P50-MESA"))
        f.Add(New StringFilterItem("NDocumento", "PV-P50-1"))
        Dim dt As DataTable = New NecesidadesFabricacion().Filter(f)
        Return If(dt.Rows.Count > 0, dt.Rows(0), Nothing)
    End Function

    ''' <summary>Planning and the proposal of the desk's order, as the planning screen runs them.</summary>
    Private Shared Sub PlanificarYProponer()
        Parametros()
        Dim engine As New DataEngine
        Call engine.ExecuteTask(GetType(PlanificacionFabricacion), "LanzamientoPlanificacion", Nothing)
        Call engine.ExecuteTask(GetType(MRPAjustesValores), "AddTablaMRPAjustesValores", New MRPAjustesValores.DataAddTablaMRP({CInt(NecesidadDelPedido()("IDNecesidad"))}, False))
    End Sub

    Private Shared Function Ajustes() As DataTable
        Return New MRPAjustesValores().Filter(New GuidFilterItem("IDUsuario", Usuario))
    End Function

    ''' <summary>
    ''' The planning screen launches the planning (its dialog accepted): the desk's sales order of 12,
    ''' none in stock, is a need of 12; proposing that need opens the orders to create with its order
    ''' of 12 in the desk's warehouse.
    ''' </summary>
    <Test()> Public Sub CIPlanifProduccionPlanificaElPedidoYProponeSuOrden()
        Parametros()
        Dim form As Cyrinex.Expertis.Engine.UI.CIMntoBase = DirectCast(Pantallas.Abrir("PLANIFPROD"), Cyrinex.Expertis.Engine.UI.CIMntoBase)
        Try
            Pantallas.Accion(form, "Lanzar Planificación", Function(f, texto) System.Windows.Forms.DialogResult.OK)
            Dim grid As Janus.Windows.GridEX.GridEX = Pantallas.Control(Of Janus.Windows.GridEX.GridEX)(form, "GridSinAgrupar")
            Dim i As Integer = Pantallas.Fila(grid, "NDocumento", "PV-P50-1")
            Assert.AreEqual("P50-MESA", grid.GetRow(i).Cells("IDArticulo").Value)
            Assert.AreEqual(12, CDbl(grid.GetRow(i).Cells("Necesidad").Value))

            DirectCast(grid, Cyrinex.Expertis.Engine.UI.Grid).CheckRecord(i)
            Pantallas.Accion(form, "Ajustar Valores / Generar OF", Function(f, texto) System.Windows.Forms.DialogResult.OK)
            Dim ordenes As Cyrinex.Expertis.Engine.UI.CIMnto = System.Windows.Forms.Application.OpenForms.OfType(Of Cyrinex.Expertis.Engine.UI.CIMnto)().First(Function(x) x.GetType().Name = "CIOrdenesACrear")
            Dim g As Janus.Windows.GridEX.GridEX = Pantallas.Control(Of Janus.Windows.GridEX.GridEX)(ordenes, "Grid")
            Dim j As Integer = Pantallas.Fila(g, "IDArticulo", "P50-MESA")
            Assert.AreEqual(12, CDbl(g.GetRow(j).Cells("QAFabricar").Value))
            Assert.AreEqual("P50ALM", g.GetRow(j).Cells("IDAlmacen").Value)
        Finally
            Pantallas.Cerrar()
        End Try
        ' Closing the orders to create clears the user's proposal.
        Assert.AreEqual(0, Ajustes().Rows.Count)
    End Sub

    ''' <summary>The planned hours of centre P50CEN in the session user's load forecast, run now.</summary>
    Private Shared Function CargaPlanificada() As Double
        Call New DataEngine().ExecuteTask(GetType(Cyrinex.Expertis.Business.Produccion.Programador), "PlanificarCapacidadInfinita", Nothing)
        Dim f As New Filter
        f.Add(New GuidFilterItem("IDUsuario", Usuario))
        f.Add(New StringFilterItem("IDCentro", "P50CEN"))
        Return New DataEngine().Filter("vPlanifCargaCentroMes", f).AsEnumerable().Sum(Function(r) CDbl(r("CargaP")))
    End Function

    ''' <summary>
    ''' The capacity chart of the proposal: the 12 desks at 30 minutes each add 6 planned hours to
    ''' centre P50CEN (to what its open orders already load); the chart and the centres' summary show it.
    ''' </summary>
    <Test()> Public Sub LaCargaDeCapacidadYElResumenSumanLasHorasDeLaOrdenPropuesta()
        Call New DataEngine().ExecuteTask(GetType(MRPAjustesValores), "AddTablaMRPAjustesValores", New MRPAjustesValores.DataAddTablaMRP(Nothing, False))
        Dim sinPropuesta As Double = CargaPlanificada()
        PlanificarYProponer()
        Try
            Dim conPropuesta As Double = CargaPlanificada()
            Assert.AreEqual(6, conPropuesta - sinPropuesta, 0.0001)
            Dim form As System.Windows.Forms.Form = Pantallas.Abrir("GRAFCAP")
            Dim control As Cyrinex.Expertis.Application.ERP.CIDisplay.CIControl = Pantallas.Control(Of Cyrinex.Expertis.Application.ERP.CIDisplay.CIControl)(form, "CiControl1")
            Assert.IsTrue(control.Rows.Any(Function(r) CType(r, Cyrinex.Expertis.Application.ERP.CIDisplay.Header).Key = "P50CEN"))
            ' The centres' situation: the centre's days with the planned hours, within its capacity of 8 a day.
            Dim resumen As Cyrinex.Expertis.Engine.UI.CIMnto = DirectCast(Pantallas.Abrir("CIRESSITC"), Cyrinex.Expertis.Engine.UI.CIMnto)
            Dim filas As List(Of Integer) = (From i As Integer In Enumerable.Range(0, resumen.Grid.RowCount) Where CStr(resumen.Grid.GetRow(i).Cells("IDCentro").Value) = "P50CEN" Select i).ToList()
            Assert.AreEqual(conPropuesta, filas.Sum(Function(i) CDbl(resumen.Grid.GetRow(i).Cells("CargaP").Value)), 0.0001)
            Assert.IsTrue(filas.All(Function(i) CDbl(resumen.Grid.GetRow(i).Cells("Capacidad").Value) = 8))
        Finally
            Call New DataEngine().ExecuteTask(GetType(MRPAjustesValores), "AddTablaMRPAjustesValores", New MRPAjustesValores.DataAddTablaMRP(Nothing, False))
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>The proposal replaces the lines of the master plan P50-PMP: the desk, 12, for the need's date.</summary>
    <Test()> Public Sub ElPlanMaestroNuevoTomaLaOrdenPropuesta()
        PlanificarYProponer()
        Dim lineas As New PrevisionLinea
        Try
            Dim aj As DataTable = Ajustes()
            Call New DataEngine().ExecuteTask(GetType(MRPAjustesValores), "GenerarNuevoPlanMaestro", New MRPAjustesValores.DataGenerarNuevoPlan(aj, "P50-PMP"))
            Call New DataEngine().ExecuteTask(GetType(MRPAjustesValores), "GenerarNuevoPlanMaestro", New MRPAjustesValores.DataGenerarNuevoPlan(aj, "P50-PMP"))
            Dim plan As DataTable = lineas.Filter(New StringFilterItem("IDPrevision", "P50-PMP"))
            Assert.AreEqual(1, plan.Rows.Count, "made anew, not added twice")
            Assert.AreEqual("P50-MESA", plan.Rows(0)("IDArticulo"))
            Assert.AreEqual(12, CDbl(plan.Rows(0)("QPrevista")))
            Assert.AreEqual(CDate(aj.Rows(0)("FechaFin")), CDate(plan.Rows(0)("FechaPrevision")))

            Dim ex As Exception = Assert.Catch(Sub() Call New DataEngine().ExecuteTask(GetType(MRPAjustesValores), "GenerarAñadirPlanMaestro", New MRPAjustesValores.DataGenerarNuevoPlan(aj, "P50-NOEXISTE")))
            StringAssert.Contains("no existe", ex.Message)
        Finally
            lineas.Delete(lineas.Filter(New StringFilterItem("IDPrevision", "P50-PMP")))
            Call New DataEngine().ExecuteTask(GetType(MRPAjustesValores), "AddTablaMRPAjustesValores", New MRPAjustesValores.DataAddTablaMRP(Nothing, False))
        End Try
    End Sub

    ''' <summary>The orders to create make the work order of the proposal: the desk, 12, in its warehouse, for the sales order.</summary>
    <Test()> Public Sub LasOrdenesACrearGeneranLaOrdenDeFabricacion()
        PlanificarYProponer()
        Dim aj As DataTable = Ajustes()
        Dim log As LogProcess = New DataEngine().ExecuteTask(GetType(PlanificacionFabricacion), "CrearOFs", New PlanificacionFabricacion.DataCrearOFS({CInt(aj.Rows(0)("IDAjuste"))}, False, False))
        Assert.AreEqual(1, log.CreatedElements.Length)
        Dim orden As DataTable = New DataEngine().Filter("tbOrdenFabricacion", New StringFilterItem("NOrden", log.CreatedElements(0).NElement))
        Assert.AreEqual("P50-MESA", orden.Rows(0)("IDArticulo"))
        Assert.AreEqual(12, CDbl(orden.Rows(0)("QFabricar")))
        Assert.AreEqual("P50ALM", orden.Rows(0)("IDAlmacen"))
        Call New DataEngine().ExecuteTask(GetType(MRPAjustesValores), "AddTablaMRPAjustesValores", New MRPAjustesValores.DataAddTablaMRP(Nothing, False))
    End Sub

    ''' <summary>
    ''' The planning's origin adjustment (CIAJUMRPPROD, opened with the plan lines of the needs ticked):
    ''' a new need date for the sales order's line becomes the line's delivery date.
    ''' </summary>
    <Test()> Public Sub AjustarOrigenPlanificacionCambiaLaEntregaDelPedido()
        Parametros()
        Dim lineas As New PedidoVentaLinea
        Dim original As Date = CDate(lineas.SelOnPrimaryKey(995011).Rows(0)("FechaEntrega"))
        Dim form As Cyrinex.Expertis.Engine.UI.CIMntoBase = DirectCast(Pantallas.Abrir("PLANIFPROD"), Cyrinex.Expertis.Engine.UI.CIMntoBase)
        Try
            Pantallas.Accion(form, "Lanzar Planificación", Function(f, texto) System.Windows.Forms.DialogResult.OK)
            Dim grid As Cyrinex.Expertis.Engine.UI.Grid = Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.Grid)(form, "GridSinAgrupar")
            grid.CheckRecord(Pantallas.Fila(grid, "NDocumento", "PV-P50-1"))
            Pantallas.Accion(form, "Ajustar Origen Planificación", Function(f, texto) System.Windows.Forms.DialogResult.OK)
            Dim ajuste As Cyrinex.Expertis.Engine.UI.CIMntoBase = System.Windows.Forms.Application.OpenForms.OfType(Of Cyrinex.Expertis.Engine.UI.CIMntoBase)().First(Function(x) x.GetType().Name = "CIAjustesOrigenesPlanif")
            Dim g As Cyrinex.Expertis.Engine.UI.Grid = Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.Grid)(ajuste, "Grid")
            Dim dt As DataTable = DirectCast(g.DataSource, DataTable)
            Dim fila As DataRow = dt.AsEnumerable().First(Function(r) CStr(r("NDocumento")) = "PV-P50-1")
            fila("NuevaFechaNecesidad") = original.AddDays(5)
            Pantallas.Accion(ajuste, "Realizar Ajustes", Function(f, texto) System.Windows.Forms.DialogResult.OK)
            Assert.AreEqual(original.AddDays(5), CDate(lineas.SelOnPrimaryKey(995011).Rows(0)("FechaEntrega")))
        Finally
            Pantallas.Cerrar()
            Dim dt As DataTable = lineas.SelOnPrimaryKey(995011)
            dt.Rows(0)("FechaEntrega") = original
            lineas.Update(dt)
        End Try
    End Sub

    ''' <summary>
    ''' In the article detail, an article typed that the planning left no row for shows an empty
    ''' header and becomes the article shown.
    ''' </summary>
    <Test()> Public Sub ElDetalleDeUnArticuloSinPlanificarQuedaVacio()
        Using frm As New Cyrinex.Expertis.Application.ERP.PlanifProduccion.frmPlanifDetalle
            Pantallas.Control(Of System.Windows.Forms.Control)(frm, "TxtArticulo").Text = "P50-SINPLANIFICAR"
            frm.GetType().GetMethod("TxtArticulo_Validated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, New Object() {Nothing, EventArgs.Empty})
            Assert.AreEqual(String.Empty, Pantallas.Control(Of System.Windows.Forms.Control)(frm, "TxtDenominacion").Text)
            Assert.AreEqual("P50-SINPLANIFICAR", frm.StrIDArticulo)
        End Using
    End Sub

End Class
