' The depreciation rules the fixed-asset screens rest on (037 over 077 ElementoAmortizable and 073's
' depreciation posting): the first instalment of a plan, the proposal of a run by months or by
' days across the years of the plan, capped at the net book value and with its adjustment, the
' depreciation table, and the run's posting (the entry of the marked elements and what it leaves
' on the element). Seeded: LIN10 (10% a year, no lines), DEG4 (40, 30, 20, 10), INM-EL1 (LIN10).
<TestFixture()> Public Class AmortizacionTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    ''' <summary>One element's row as the proposal screen hands it over (CIAmortizSimu.ObtenerDatos).</summary>
    Private Shared Function Datos(ByVal id As String, ByVal porMeses As Boolean, ByVal inicio As Date, ByVal ultima As Object, _
                                  ByVal total As Double, ByVal amortizado As Double, ByVal neto As Double) As DataTable
        Dim dt As New DataTable
        For Each c As String In New String() {"IDElemento"}
            dt.Columns.Add(c, GetType(String))
        Next
        dt.Columns.Add("PorMeses", GetType(Boolean))
        For Each c As String In New String() {"FechaUltimaContabilizacion", "FechaAltaElemento", "FechaInicioContabilizacion"}
            dt.Columns.Add(c, GetType(Date))
        Next
        For Each c As String In New String() {"ValorRealAmortizadoA", "ValorResidualA", "ValorTotalRevalElementoA", "ValorTotalPlusvaliaA", "ValorTotalRevalElementoB", _
                                              "ValorTotalPlusvaliaB", "ValorNetoContableElementoA", "ValorNetoContableElementoB", "ValorNetoContablePlusvaliaA", "ValorNetoContablePlusvaliaB"}
            dt.Columns.Add(c, GetType(Double))
        Next
        dt.Columns.Add("AmortizacionAutomatica", GetType(Boolean))
        dt.Rows.Add(id, porMeses, If(ultima, DBNull.Value), inicio, inicio, amortizado, 0, total, 0, total, 0, neto, neto, 0, 0, True)
        Return dt
    End Function

    Private Shared Function Propuesta(ByVal datos As DataTable, ByVal fecha As Date, ByVal porMeses As Boolean, Optional ByVal ajustes As Boolean = False) As DataRow
        Dim r As DataTable = ExpertisApp.ExecuteTask(Of ElementoAmortizable.DataPropuestasAmort, DataTable)(AddressOf ElementoAmortizable.PropuestaAmortizacion, _
                                                                                                       New ElementoAmortizable.DataPropuestasAmort(datos, fecha, porMeses, ajustes))
        Assert.AreEqual(1, r.Rows.Count)
        Return r.Rows(0)
    End Function

    <Test()> Public Sub LaPrimeraCuotaEsElPorcentajeDelPrimerAñoSobreElValorAmortizable()
        Dim c As ElementoAmortizable.DatosCuotaAmortizacion = ExpertisApp.ExecuteTask(Of ElementoAmortizable.DataCalcPrimeraCuota, ElementoAmortizable.DatosCuotaAmortizacion)( _
            AddressOf ElementoAmortizable.CalcularPrimeraCuota, New ElementoAmortizable.DataCalcPrimeraCuota("DEG4", 4800, 800))
        Assert.AreEqual(1600.0, c.DotacionElementoA)
        Assert.AreEqual(4, c.VidaUtil)
        Assert.AreEqual(40.0, c.PorcentajeAnual)

        ' A type without yearly lines spreads the value evenly over its useful life.
        c = ExpertisApp.ExecuteTask(Of ElementoAmortizable.DataCalcPrimeraCuota, ElementoAmortizable.DatosCuotaAmortizacion)( _
            AddressOf ElementoAmortizable.CalcularPrimeraCuota, New ElementoAmortizable.DataCalcPrimeraCuota("LIN10", 12000, 0))
        Assert.AreEqual(1200.0, c.DotacionElementoA)
        Assert.AreEqual(10, c.VidaUtil)
    End Sub

    <Test()> Public Sub LaPropuestaPorMesesCargaMesesEnterosYPorDiasLosDiasDelPeriodo()
        Dim d As DataTable = Datos("INM-EL1", True, New Date(2024, 1, 1), Nothing, 12000, 0, 12000)
        ' By months: January to March whole, 100 each, though the date is the 15th.
        Assert.AreEqual(300.0, CDbl(Propuesta(d, New Date(2024, 3, 15), True)("AmortizacionPdteA")))
        ' By days: 75 days of a year that charges 1200 (2024 is a leap year: 31 + 29 + 15).
        Assert.AreEqual(Math.Round(1200 * 75 / 365, 2), CDbl(Propuesta(d, New Date(2024, 3, 15), False)("AmortizacionPdteA")))
        Assert.AreEqual(New Date(2024, 2, 29), ExpertisApp.ExecuteTask(Of Date, Date)(AddressOf ElementoAmortizable.FechaFinMesTask, New Date(2024, 2, 10)))
    End Sub

    <Test()> Public Sub LaPropuestaSigueLosAñosDeVidaDelPlanDesdeLaUltimaContabilizacion()
        ' DEG4 from July 2024: June 2025 is still in its first year (40%), July and August in the
        ' second (30%). Posted up to May 2025.
        Dim d As DataTable = Datos("INM-EL2", True, New Date(2024, 7, 1), New Date(2025, 5, 31), 4800, 1760, 3040)
        Dim elemento As DataTable = New ElementoAmortizable().SelOnPrimaryKey("INM-EL2")
        Assert.AreEqual("DEG4", elemento.Rows(0)("IDCodigoAmortizacionContable"))
        Assert.AreEqual(4800 * 0.4 / 12 + 2 * 4800 * 0.3 / 12, CDbl(Propuesta(d, New Date(2025, 8, 20), True)("AmortizacionPdteA")), 0.001)

        ' Never more than what is left to depreciate.
        d = Datos("INM-EL2", True, New Date(2024, 7, 1), New Date(2025, 5, 31), 4800, 4750, 50)
        Assert.AreEqual(50.0, CDbl(Propuesta(d, New Date(2025, 8, 20), True)("AmortizacionPdteA")))
    End Sub

    <Test()> Public Sub ConAjustesLaPropuestaRecuperaLoQueElPlanDebioCargarAntes()
        ' Posted to February with 100 depreciated where the plan charged 200: the adjustment is 100.
        Dim d As DataTable = Datos("INM-EL1", True, New Date(2024, 1, 1), New Date(2024, 2, 29), 12000, 100, 11900)
        Dim r As DataRow = Propuesta(d, New Date(2024, 3, 31), True, True)
        Assert.AreEqual(100.0, CDbl(r("AmortizacionPdteA")))
        Assert.AreEqual(100.0, CDbl(r("AjusteRevalorizacionA")))
        Assert.AreEqual(0.0, CDbl(Propuesta(d, New Date(2024, 3, 31), True, False)("AjusteRevalorizacionA")))
    End Sub

    <Test()> Public Sub LaTablaDeAmortizacionDaCadaAñoDelPlanYSusMeses()
        Dim t As DataTable = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf ElementoAmortizable.GetAmortizacionElementoSimulacion, "INM-EL1")
        Dim año2024 As DataRow = t.Select("[Año] = 2024")(0)
        Assert.AreEqual(1200.0, CDbl(año2024("AmortContable")))
        StringAssert.Contains("Mes1=1;Amortizacion1=100", CStr(año2024("AmortContableMensual")))
        ' Ten years of 1200 depreciate the whole 12000 and no more.
        Assert.AreEqual(12000.0, t.AsEnumerable().Sum(Function(r) CDbl(r("AmortContable"))), 0.001)
    End Sub

    ''' <summary>
    ''' The run of CIAmortizSimu: the element marked on the server with its charge, its entry
    ''' simulated (CISIMUCONT runs PrcContabilizacionAmortizacionContable) and posted: the group's
    ''' expense debited and fund credited; the element's depreciated and net values, its last posting
    ''' and a run of the register follow.
    ''' </summary>
    <Test()> Public Sub LaContabilizacionDeUnaAmortizacionAsientaElGastoYElFondoYActualizaElElemento()
        Dim proceso As Guid = Guid.NewGuid
        Dim ejercicio As String = Today.Year.ToString()
        Dim fecha As New Date(Today.Year, 3, 31)
        Dim marcas As DataTable = Cyrinex.Expertis.Engine.Global.CreateCheckDataTable(FilterType.String)
        marcas.Rows.Add(proceso, "INM-EL1", 300)
        Dim motor As New DataEngine
        motor.SaveServerChecks(marcas)
        Dim resultado As DataResultadoAddApuntes = Nothing
        Try
            Dim info As New DataSimulacionContableInfoAmortizacion()
            info.IDEjercicio = ejercicio
            info.FechaApunte = fecha
            info.GuidSimulacion = proceso
            Dim simulacion As ResultContabilizacion = DirectCast(motor.RunProcess(GetType(PrcContabilizacionAmortizacionContable), New DataPrcContabilizacionAmortizacionContable(info)), ResultContabilizacion)
            Dim asiento As DataTable = simulacion.Asientos
            Assert.AreEqual(2, asiento.Rows.Count)
            Dim gasto As DataRow = asiento.Select("IDCContable = '681300001'")(0)
            Dim fondo As DataRow = asiento.Select("IDCContable = '281300001'")(0)
            Assert.AreEqual("D", gasto("DH"))
            Assert.AreEqual("H", fondo("DH"))
            Assert.AreEqual(300.0, CDbl(gasto("ImpApunteA")))

            Dim param As New DataPrcAddApuntesAmortizacionContable(asiento, simulacion.Analitica, False)
            param.IDProcess = proceso
            resultado = DirectCast(motor.RunProcess(GetType(PrcAddApuntesAmortizacionContable), param), DataResultadoAddApuntes)

            Dim el As DataRow = New ElementoAmortizable().SelOnPrimaryKey("INM-EL1").Rows(0)
            Assert.AreEqual(300.0, CDbl(el("ValorAmortizadoElementoA")))
            Assert.AreEqual(11700.0, CDbl(el("ValorNetoContableElementoA")))
            Assert.AreEqual(fecha, CDate(el("FechaUltimaContabilizacion")))
            Dim registro As DataTable = New AmortizacionRegistro().Filter(New StringFilterItem("IDElemento", "INM-EL1"))
            Assert.AreEqual(1, registro.Rows.Count)
            Assert.AreEqual(300.0, CDbl(registro.Rows(0)("ValorAmortizadoA")))
            Dim nAsiento As Integer = CInt(registro.Rows(0)("NAsiento"))
            Dim f As New Filter
            f.Add(New StringFilterItem("IDEjercicio", ejercicio))
            f.Add(New NumberFilterItem("NAsiento", nAsiento))
            Assert.AreEqual(2, New DiarioContable().Filter(f).Rows.Count)

            ' Undone as CIDesAmortizacion does it: entry and run gone, the element as it was.
            Dim deshacer As DataTable = registro.Copy()
            ExpertisApp.ExecuteTask(Of DataTable)(AddressOf ElementoAmortizable.DeshacerAmortizacion, deshacer)
            Assert.AreEqual(0, New DiarioContable().Filter(f).Rows.Count)
            el = New ElementoAmortizable().SelOnPrimaryKey("INM-EL1").Rows(0)
            Assert.AreEqual(0.0, CDbl(el("ValorAmortizadoElementoA")))
            Assert.AreEqual(12000.0, CDbl(el("ValorNetoContableElementoA")))
            Assert.IsTrue(el.IsNull("FechaUltimaContabilizacion"))
        Finally
            motor.DeleteServerChecks(proceso, FilterType.String)
            Dim r As New AmortizacionRegistro
            r.Delete(r.Filter(New StringFilterItem("IDElemento", "INM-EL1")))
            Dim e As New ElementoAmortizable
            Dim dt As DataTable = e.SelOnPrimaryKey("INM-EL1")
            dt.Rows(0)("ValorAmortizadoElementoA") = 0 : dt.Rows(0)("ValorNetoContableElementoA") = 12000
            dt.Rows(0)("ValorAmortizadoElementoB") = 0 : dt.Rows(0)("ValorNetoContableElementoB") = 12000
            dt.Rows(0)("FechaUltimaContabilizacion") = DBNull.Value : dt.Rows(0)("NAsiento") = DBNull.Value
            e.Update(dt)
        End Try
    End Sub

    ''' <summary>
    ''' The run of CIAmortizSimu with analytic accounting by management centre (CANALGEST): INM-EL4's charge
    ''' of 600 is split over its cost centres, 60% administration and 40% production, on the expense line;
    ''' Aceptar posts the entry with its split.
    ''' </summary>
    <Test()> Public Sub ConAnaliticaLaAmortizacionSeRepartePorLosCentrosDeCosteDelElemento()
        Dim proceso As Guid = Guid.NewGuid
        Dim marcas As DataTable = Cyrinex.Expertis.Engine.Global.CreateCheckDataTable(FilterType.String)
        marcas.Rows.Add(proceso, "INM-EL4", 600)
        Dim motor As New DataEngine
        motor.SaveServerChecks(marcas)
        Dim p As New Cyrinex.Expertis.Business.General.Parametro
        Dim param As DataTable = p.SelOnPrimaryKey("CANALGEST")
        Dim antes As Object = If(param.Rows.Count > 0, param.Rows(0)("Valor"), Nothing)
        If param.Rows.Count = 0 Then
            param = p.AddNew() : param.Rows.Add(param.NewRow()) : param.Rows(0)("IDParametro") = "CANALGEST"
        End If
        param.Rows(0)("Valor") = "1"
        p.Update(param)
        Dim nAsiento As Integer = -1
        Try
            Dim info As New DataSimulacionContableInfoAmortizacion()
            info.IDEjercicio = Today.Year.ToString()
            info.FechaApunte = New Date(Today.Year, 1, 31)
            info.GuidSimulacion = proceso
            Dim simulacion As ResultContabilizacion = DirectCast(motor.RunProcess(GetType(PrcContabilizacionAmortizacionContable), New DataPrcContabilizacionAmortizacionContable(info)), ResultContabilizacion)
            Dim gasto As DataRow = simulacion.Asientos.Select("IDCContable = '681300001'")(0)
            Assert.AreEqual(600.0, CDbl(gasto("ImpApunteA")))
            Dim reparto As DataRow() = simulacion.Analitica.Select("IDApunte = " & CStr(gasto("IDApunte")), "IDCentroCoste")
            Assert.AreEqual(2, reparto.Length)
            Assert.AreEqual("ADMMADGEN", reparto(0)("IDCentroCoste"))
            Assert.AreEqual(360.0, CDbl(reparto(0)("ImporteA")), 0.001)
            Assert.AreEqual("PRDBCNGEN", reparto(1)("IDCentroCoste"))
            Assert.AreEqual(240.0, CDbl(reparto(1)("ImporteA")), 0.001)

            Dim datos As New DataPrcAddApuntesAmortizacionContable(simulacion.Asientos, simulacion.Analitica, False)
            datos.IDProcess = proceso
            motor.RunProcess(GetType(PrcAddApuntesAmortizacionContable), datos)
            nAsiento = CInt(New ElementoAmortizable().SelOnPrimaryKey("INM-EL4").Rows(0)("NAsiento"))
            Dim f As New Filter
            f.Add(New StringFilterItem("IDEjercicio", Today.Year.ToString()))
            f.Add(New NumberFilterItem("NAsiento", nAsiento))
            Assert.AreEqual(2, New DiarioContable().Filter(f).Rows.Count)
        Finally
            motor.DeleteServerChecks(proceso, FilterType.String)
            If antes Is Nothing Then p.Delete(p.SelOnPrimaryKey("CANALGEST")) Else param.Rows(0)("Valor") = antes : p.Update(param)
            If nAsiento >= 0 Then
                Dim registro As DataTable = New AmortizacionRegistro().Filter(New StringFilterItem("IDElemento", "INM-EL4"))
                ExpertisApp.ExecuteTask(Of DataTable)(AddressOf ElementoAmortizable.DeshacerAmortizacion, registro)
                Dim e As New ElementoAmortizable
                Dim dt As DataTable = e.SelOnPrimaryKey("INM-EL4")
                dt.Rows(0)("ValorAmortizadoElementoA") = 1200 : dt.Rows(0)("ValorNetoContableElementoA") = 4800
                dt.Rows(0)("ValorAmortizadoElementoB") = 1200 : dt.Rows(0)("ValorNetoContableElementoB") = 4800
                dt.Rows(0)("FechaUltimaContabilizacion") = New Date(2024, 12, 31) : dt.Rows(0)("NAsiento") = DBNull.Value
                e.Update(dt)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Elements from purchase invoice lines (InversionFacturaCompra and its dialog frmElementos):
    ''' the lines marked on the server are proposed as one element (grouped by management centre),
    ''' their amounts added; saved, the element takes its plan's first instalment and the lines
    ''' are linked to it and marked as invested.
    ''' </summary>
    <Test()> Public Sub LasLineasDeFacturaMarcadasSeInviertenEnUnElemento()
        Dim proceso As Guid = Guid.NewGuid
        Dim marcas As DataTable = Cyrinex.Expertis.Engine.Global.CreateCheckDataTable(FilterType.Numeric)
        marcas.Rows.Add(proceso, 370611)
        marcas.Rows.Add(proceso, 370612)
        Dim motor As New DataEngine
        motor.SaveServerChecks(marcas)
        Dim ea As New ElementoAmortizable
        Try
            Dim propuesta As DataTable = ExpertisApp.ExecuteTask(Of ElementoAmortizable.DataMostrarElemFact, DataTable)(AddressOf ElementoAmortizable.MostrarElementosFacturas, _
                New ElementoAmortizable.DataMostrarElemFact(New EntidadContador().Filter(New StringFilterItem("Entidad", "ElementoAmortizable")), proceso, 1))
            Assert.AreEqual(1, propuesta.Rows.Count)
            Dim p As DataRow = propuesta.Rows(0)
            Assert.AreEqual(3000.0, CDbl(p("ValorTotalElementoA")))
            Assert.AreEqual("370611,370612", p("IDLineasFactura"))
            Assert.AreEqual("INMEL", p("IDContador"))

            p("IDElemento") = "INM-FAC"
            p("IDInmovilizado") = "INM01" : p("IDGrupoAmortizacion") = "MAQ" : p("IDEstado") = "ACT"
            p("IDCodigoAmortizacionContable") = "LIN10"
            ExpertisApp.ExecuteTask(Of DataTable, DataTable)(AddressOf ElementoAmortizable.InsertDtAutomatico, propuesta)

            Dim el As DataRow = ea.SelOnPrimaryKey("INM-FAC").Rows(0)
            Assert.AreEqual(3000.0, CDbl(el("ValorNetoContableElementoA")))
            Assert.AreEqual(300.0, CDbl(el("DotacionContableElementoA")))
            Assert.AreEqual(2, New ElementoAmortizableFCL().Filter(New StringFilterItem("IDElemento", "INM-FAC")).Rows.Count)
            Assert.AreEqual(True, New FacturaCompraLinea().SelOnPrimaryKey(370611).Rows(0)("EstadoInmovilizado"))
        Finally
            motor.DeleteServerChecks(proceso, FilterType.Numeric)
            Dim fcl As New ElementoAmortizableFCL
            fcl.Delete(fcl.Filter(New StringFilterItem("IDElemento", "INM-FAC")))
            ea.Delete(ea.SelOnPrimaryKey("INM-FAC"))
            Dim l As New FacturaCompraLinea
            Dim dt As DataTable = l.Filter(New NumberFilterItem("IDFactura", 370601))
            For Each r As DataRow In dt.Rows
                r("EstadoInmovilizado") = False
            Next
            l.Update(dt)
        End Try
    End Sub

End Class
