' 051 Prevision: the forecasts (Producción > Planificación > Previsiones) over forecast PRV51-A of two
' lines of 050's desk P50-MESA and the empty PRV51-B (db/app/seed/52_051_Prevision.sql).
<TestFixture()> Public Class PrevisionTests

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

    Private Shared Function Lineas(ByVal idPrevision As String) As DataTable
        Return New PrevisionLinea().Filter(New StringFilterItem("IDPrevision", idPrevision))
    End Function

    Private Shared Function Generar(ByVal origen As String, ByVal destino As String, ByVal borrar As Boolean) As PrevisionLinea.ResGeneracionLineasPrevision
        Dim datos As New PrevisionLinea.DatosGenLinPrev
        datos.IDPrevisionDestino = destino
        datos.BorrarLineasActuales = borrar
        datos.Fil = New Filter
        datos.Fil.Add(New StringFilterItem("IDPrevision", origen))
        datos.TipoPrevisionOrigen = enumtpTipoPrevision.Articulo
        datos.TipoPrevisionDestino = enumtpTipoPrevision.Articulo
        datos.IncrementoAños = 1
        datos.IncrementoCantidad = 10
        Return New DataEngine().ExecuteTask(GetType(PrevisionLinea), "GenerarLineasPrevistas", datos)
    End Function

    ''' <summary>A forecast PRV51-F by customer and packaging format, without lines.</summary>
    Private Shared Function PrevisionPorFormato() As PrevisionCabecera
        Dim cab As New PrevisionCabecera
        Dim dt As DataTable = cab.AddNew()
        dt.Rows.Add(dt.NewRow())
        dt.Rows(0)("IDPrevision") = "PRV51-F"
        dt.Rows(0)("DescPrevision") = "Previsión por formato de envase"
        dt.Rows(0)("TipoPrevision") = enumtpTipoPrevision.PrevDemandaCliFormatoEnvase
        dt.Rows(0)("PlanMaestro") = False
        dt.Rows(0)("FechaPrevision") = Date.Today
        cab.Update(dt)
        Return cab
    End Function

    ''' <summary>The screen shows the forecast with its lines and saves its description.</summary>
    <Test()> Public Sub MntoPrevisionMuestraLaPrevisionYGuardaSuDescripcion()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = DirectCast(Pantallas.Abrir("MPREV"), Cyrinex.Expertis.Engine.UI.SimpleMnto)
        Try
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {"PRV51-A"}))
            Assert.AreEqual("Previsión de escritorios", form.CurrentRow("DescPrevision"))
            Dim grid As Janus.Windows.GridEX.GridEX = Pantallas.Control(Of Janus.Windows.GridEX.GridEX)(form, "jngLineas")
            Assert.AreEqual(New String() {"P50-MESA", "P50-MESA"}, Pantallas.Columna(grid, "IDArticulo").ToArray)
            form.CurrentRow("DescPrevision") = "Previsión de escritorios de oficina"
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("Previsión de escritorios de oficina", New PrevisionCabecera().SelOnPrimaryKey("PRV51-A").Rows(0)("DescPrevision"))
        Finally
            Pantallas.Cerrar()
            Dim cab As New PrevisionCabecera
            Dim dt As DataTable = cab.SelOnPrimaryKey("PRV51-A")
            dt.Rows(0)("DescPrevision") = "Previsión de escritorios"
            cab.Update(dt)
        End Try
    End Sub

    ''' <summary>
    ''' The forecast screen by months shows forecast PRV51-A's desk with its quantities in the months
    ''' of their dates, and saves the forecast's description.
    ''' </summary>
    <Test()> Public Sub MntoPrevisionCTFMuestraLaPrevisionPorMesesYGuardaSuDescripcion()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = DirectCast(Pantallas.Abrir("MPREVISIONCTF"), Cyrinex.Expertis.Engine.UI.SimpleMnto)
        Try
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {"PRV51-A"}))
            Dim grid As Janus.Windows.GridEX.GridEX = Pantallas.Control(Of Janus.Windows.GridEX.GridEX)(form, "Grid")
            Assert.AreEqual(New String() {"P50-MESA"}, Pantallas.Columna(grid, "IDArticulo").ToArray)
            Dim fila As DataRow = Pantallas.Campo(Of DataTable)(form, "DtGrid").Rows(0)
            Dim meses As Double = 0
            For i As Integer = 1 To 12
                If Not IsDBNull(fila("M" & i)) Then meses += CDbl(fila("M" & i))
            Next
            Assert.AreEqual(30, meses, 0.0001)
            form.CurrentRow("DescPrevision") = "Previsión de escritorios por meses"
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("Previsión de escritorios por meses", New PrevisionCabecera().SelOnPrimaryKey("PRV51-A").Rows(0)("DescPrevision"))
        Finally
            Pantallas.Cerrar()
            Dim cab As New PrevisionCabecera
            Dim dt As DataTable = cab.SelOnPrimaryKey("PRV51-A")
            dt.Rows(0)("DescPrevision") = "Previsión de escritorios"
            cab.Update(dt)
        End Try
    End Sub

    ''' <summary>
    ''' Moving to a forecast by customer and packaging format keeps the packaging format typed in the
    ''' criteria, a key of that type's lines as the customer, type, family and subfamily are.
    ''' </summary>
    <Test()> Public Sub MntoPrevisionCTFConservaElFormatoDeEnvaseEnUnaPrevisionPorFormato()
        Dim cab As PrevisionCabecera = PrevisionPorFormato()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = DirectCast(Pantallas.Abrir("MPREVISIONCTF"), Cyrinex.Expertis.Engine.UI.SimpleMnto)
        Try
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {"PRV51-F"}))
            Dim formato As Cyrinex.Expertis.Engine.UI.AdvSearch = Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.AdvSearch)(form, "AdvFormatoEnvase")
            formato.Text = "B005075"
            Pantallas.Salir(formato)
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {"PRV51-F"}))
            Assert.AreEqual("B005075", formato.Text)
        Finally
            Pantallas.Cerrar()
            cab.Delete(cab.SelOnPrimaryKey("PRV51-F"))
        End Try
    End Sub

    ''' <summary>Clearing the criteria (Borrar criterios) clears the packaging format typed in them too.</summary>
    <Test()> Public Sub MntoPrevisionCTFBorrarCriteriosBorraElFormatoDeEnvase()
        Dim cab As PrevisionCabecera = PrevisionPorFormato()
        Dim form As Cyrinex.Expertis.Engine.UI.SimpleMnto = DirectCast(Pantallas.Abrir("MPREVISIONCTF"), Cyrinex.Expertis.Engine.UI.SimpleMnto)
        Try
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {"PRV51-F"}))
            Dim formato As Cyrinex.Expertis.Engine.UI.AdvSearch = Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.AdvSearch)(form, "AdvFormatoEnvase")
            formato.Text = "B005075"
            Pantallas.Salir(formato)
            Pantallas.Comando(form, "FilterDel")
            Assert.AreEqual(String.Empty, formato.Text)
        Finally
            Pantallas.Cerrar()
            cab.Delete(cab.SelOnPrimaryKey("PRV51-F"))
        End Try
    End Sub

    ''' <summary>
    ''' Generating PRV51-B from PRV51-A a year on and 10 % more gives its two lines; generating again
    ''' adds none (the same item and dates are there) and says so; overwriting gives them again.
    ''' </summary>
    <Test()> Public Sub GenerarLineasDesdeOtraPrevisionLasMueveUnAñoYNoLasRepite()
        Try
            Dim res As PrevisionLinea.ResGeneracionLineasPrevision = Generar("PRV51-A", "PRV51-B", False)
            Assert.IsTrue(res.Exito)
            Dim dt As DataTable = Lineas("PRV51-B")
            Assert.AreEqual(2, dt.Rows.Count)
            Dim q As Double() = dt.AsEnumerable().Select(Function(r) CDbl(r("QPrevista"))).OrderBy(Function(x) x).ToArray
            Assert.AreEqual(11, q(0), 0.0001)
            Assert.AreEqual(22, q(1), 0.0001)
            Assert.IsTrue(dt.AsEnumerable().Any(Function(r) CDate(r("FechaPrevision")).Date = Date.Today.AddDays(30).AddYears(1)))

            res = Generar("PRV51-A", "PRV51-B", False)
            Assert.IsFalse(res.Exito)
            Assert.IsTrue(res.HayRepeticion)
            Assert.AreEqual(2, res.NLineasNoPasadas)

            res = Generar("PRV51-A", "PRV51-B", True)
            Assert.IsTrue(res.Exito)
            Assert.AreEqual(2, Lineas("PRV51-B").Rows.Count)
        Finally
            Dim bo As New PrevisionLinea
            bo.Delete(Lineas("PRV51-B"))
        End Try
    End Sub

    ''' <summary>A source line without the destination's key (a customer forecast's line has no item) is left out as empty.</summary>
    <Test()> Public Sub UnaLineaSinLaClaveDelDestinoNoPasa()
        Dim datos As New PrevisionLinea.DatosGenLinPrev
        datos.IDPrevisionDestino = "PRV51-B"
        datos.Fil = New Filter
        datos.Fil.Add(New StringFilterItem("IDPrevision", "PRV51-A"))
        datos.TipoPrevisionOrigen = enumtpTipoPrevision.Articulo
        datos.TipoPrevisionDestino = enumtpTipoPrevision.Cliente
        Dim res As PrevisionLinea.ResGeneracionLineasPrevision = New DataEngine().ExecuteTask(GetType(PrevisionLinea), "GenerarLineasPrevistas", datos)
        Assert.IsFalse(res.Exito)
        Assert.IsTrue(res.ValoresNulos)
        Assert.AreEqual(0, Lineas("PRV51-B").Rows.Count)
    End Sub

    ''' <summary>
    ''' The production planning with the forecast PRV51-A included (and no sales orders) plans the
    ''' desk's forecast lines as needs of that forecast.
    ''' </summary>
    <Test()> Public Sub LaPlanificacionDeProduccionTomaLaPrevision()
        Dim bo As New ParamPlanifFabricacion
        Dim dt As DataTable = bo.SelOnPrimaryKey(Usuario)
        If dt.Rows.Count = 0 Then
            dt = bo.AddNew()
            dt.Rows.Add(dt.NewRow())
            dt.Rows(0)("IDUsuario") = Usuario
        End If
        For Each kv In New Dictionary(Of String, Object) From {{"IncluirPedidosVenta", 0}, {"IncluirOFs", 0}, {"IncluirOFsIntermedios", 0}, _
            {"IncluirProgramasVenta", 0}, {"IncluirPrevisionesVenta", 1}, {"NumeroPrevision", "PRV51-A"}, {"DiasAgrupacion", 0}, _
            {"FechaHasta", DBNull.Value}, {"Pec", 0}, {"ConsiderarLote", 0}, {"StockSeguridad", 0}, {"PorcentajeRechazo", 0}}
            dt.Rows(0)(kv.Key) = kv.Value
        Next
        bo.Update(dt)
        Try
            Call New DataEngine().ExecuteTask(GetType(PlanificacionFabricacion), "LanzamientoPlanificacion", Nothing)
            Dim f As New Filter
            f.Add(New GuidFilterItem("IDUsuario", Usuario))
            f.Add(New StringFilterItem("IDArticulo", "P50-MESA"))
            f.Add(New StringFilterItem("NDocumento", "PRV51-A"))
            Dim necesidades As DataTable = New NecesidadesFabricacion().Filter(f)
            Assert.AreEqual(30, necesidades.AsEnumerable().Sum(Function(r) CDbl(r("Cantidad"))), 0.0001)
        Finally
            dt = bo.SelOnPrimaryKey(Usuario)
            dt.Rows(0)("IncluirPrevisionesVenta") = 0
            dt.Rows(0)("NumeroPrevision") = DBNull.Value
            bo.Update(dt)
        End Try
    End Sub

End Class
