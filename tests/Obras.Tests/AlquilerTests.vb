' The time a rental line is billed for (CalculoFacturacion.CalcularDiasAlquiler and its NumeroDiasMes,
' DiferenciaDias; IncidenciasAlquiler.NumDiasIncidenciasAlquilerFacturacion): per natural day the days of
' the period, both ends counted; per working day those less the project calendar's holidays; per month
' the share of the billing month the period covers (the month running from the billing day of the month
' before), of its working days for working-day months; the incidents of the material line, else of the
' job, take days off or add them (a share of a day with their percentage), except that a working-day
' rental is not billed on holidays anyway; any other kind bills one unit.
<TestFixture()> Public Class AlquilerTests

    Private Obra As Integer
    Private Trab As Integer
    Private LineaMat As Integer

    <OneTimeSetUp()> Public Sub Abrir()
        TestSession.Open()
        ' A rental with two holidays in May 2024 in its calendar.
        Obra = Datos.Obra(1)
        Trab = Trabajo(Obra, 1)
        LineaMat = NuevoID()
        Fila(New CalendarioObra(), "IDObra", Obra, "Fecha", #5/1/2024#, "TipoDia", 1, "Descripcion", "Fiesta del trabajo")
        Fila(New CalendarioObra(), "IDObra", Obra, "Fecha", #5/15/2024#, "TipoDia", 1, "Descripcion", "Fiesta local")
        Fila(New CalendarioObra(), "IDObra", Obra, "Fecha", #5/20/2024#, "TipoDia", 0, "Descripcion", "Laborable")
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        TestSession.Close()
    End Sub

    Private Function Calculo(ByVal tipo As enumTipoFacturacionAlquiler, ByVal desde As Date, ByVal hasta As Date, _
                             Optional ByVal fechaCalculo As Date = Nothing, Optional ByVal diaFacturacion As Integer = 1, _
                             Optional ByVal obra As Integer = 0, Optional ByVal trabajo As Integer = 0, Optional ByVal linea As Integer = 0) As dataConfigCalculoFacturacion
        If obra = 0 Then obra = Me.Obra
        If trabajo = 0 Then trabajo = Trab
        If linea = 0 Then linea = LineaMat
        Dim data As New dataConfigCalculoFacturacion(IIf(fechaCalculo = Nothing, hasta, fechaCalculo), Nothing, 0, False, False)
        data.infoAlbaran.TipoFactAlquiler = tipo
        data.infoAlbaran.DiaFacturacion = diaFacturacion
        data.infoAlbaran.IDObra = obra
        data.infoCalculo = New dataCalculoFacturacion
        data.infoCalculo.IDObra = obra
        data.infoCalculo.IDTrabajo = trabajo
        data.infoCalculo.IDLineaMaterial = linea
        data.infoCalculo.FechaDesdeFacturar = desde
        data.infoCalculo.FechaHastaFacturar = hasta
        Return data
    End Function

    ''' <summary>Runs CalcularDiasAlquiler and gives the line's calculation back (QTiempo, QTiempoIncidencias).</summary>
    Private Function Dias(ByVal data As dataConfigCalculoFacturacion) As dataCalculoFacturacion
        Return EnLlamada(Function(s)
                             ProcessServer.ExecuteTask(Of dataConfigCalculoFacturacion, String)(AddressOf CalculoFacturacion.CalcularDiasAlquiler, data, s)
                             Return data.infoCalculo
                         End Function)
    End Function

    Private Sub Incidencia(ByVal obra As Integer, ByVal fecha As Date, ByVal afecta As enumiaAfectaFactura, ByVal porcentaje As Object, _
                           Optional ByVal trabajo As Integer = 0, Optional ByVal linea As Integer = 0)
        If linea <> 0 Then
            Fila(New ObraMaterialIncidenciasAlq(), "IDLineaMaterialIncidenciasAlq", NuevoID(), "IDObra", obra, "IDTrabajo", trabajo, _
                 "IDLineaMaterial", linea, "FechaIncidencia", fecha, "AfectaFactura", afecta, "PorcentajeFact", porcentaje)
        Else
            Fila(New ObraTrabajoIncidenciasAlq(), "IDTrabajoIncidenciasAlq", NuevoID(), "IDObra", obra, "IDTrabajo", trabajo, _
                 "FechaIncidencia", fecha, "AfectaFactura", afecta, "PorcentajeFact", porcentaje)
        End If
    End Sub

    <Test()> Public Sub PorDiasNaturalesSeFacturanTodosLosDiasDelPeriodo()
        Dim r As dataCalculoFacturacion = Dias(Calculo(enumTipoFacturacionAlquiler.PorDias, #5/1/2024#, #5/10/2024#))
        Assert.AreEqual(10, r.QTiempo, 0.000001, "1 to 10 May, holiday included")
    End Sub

    <Test()> Public Sub PorDiasLaborablesSeQuitanLosFestivosDelCalendario()
        Dim r As dataCalculoFacturacion = Dias(Calculo(enumTipoFacturacionAlquiler.PorDiasLaborables, #5/1/2024#, #5/20/2024#))
        Assert.AreEqual(18, r.QTiempo, 0.000001, "20 days less 1 and 15 May")
    End Sub

    <Test()> Public Sub PorMesesSeFacturaLaParteDelMesQueCubreElPeriodo()
        Assert.AreEqual(1, Dias(Calculo(enumTipoFacturacionAlquiler.PorMeses, #4/1/2024#, #4/30/2024#)).QTiempo, 0.000001, "all April")
        Assert.AreEqual(0.48, Dias(Calculo(enumTipoFacturacionAlquiler.PorMeses, #5/1/2024#, #5/15/2024#, #5/31/2024#)).QTiempo, 0.000001, _
                        "15 of the 31 days of May")
    End Sub

    <Test()> Public Sub ConDiaDeFacturacionElMesVaDeEseDiaDelMesAnteriorAlDelCalculo()
        ' Billing day 15: the month of a calculation in March runs from 15 February to 15 March, 29 days in 2024.
        Dim data As dataConfigCalculoFacturacion = Calculo(enumTipoFacturacionAlquiler.PorMeses, #2/15/2024#, #3/14/2024#, #3/20/2024#, 15)
        Assert.AreEqual(29, EnLlamada(Function(s) ProcessServer.ExecuteTask(Of dataConfigCalculoFacturacion, Integer)(AddressOf CalculoFacturacion.NumeroDiasMes, data, s)))
        Assert.AreEqual(1, Dias(data).QTiempo, 0.000001)
        ' Billing on the 1st: the days up to the calculation date.
        data = Calculo(enumTipoFacturacionAlquiler.PorMeses, #1/1/2024#, #1/15/2024#, #1/15/2024#)
        Assert.AreEqual(15, EnLlamada(Function(s) ProcessServer.ExecuteTask(Of dataConfigCalculoFacturacion, Integer)(AddressOf CalculoFacturacion.NumeroDiasMes, data, s)))
    End Sub

    <Test()> Public Sub PorMesesDeDiasLaborablesSeCuentanSoloLosLaborablesDelMes()
        Dim whole As dataCalculoFacturacion = Dias(Calculo(enumTipoFacturacionAlquiler.PorMesesDiasLaborables, #5/1/2024#, #5/31/2024#))
        Assert.AreEqual(1, whole.QTiempo, 0.000001, "29 working days of 29")
        Dim half As dataCalculoFacturacion = Dias(Calculo(enumTipoFacturacionAlquiler.PorMesesDiasLaborables, #5/1/2024#, #5/15/2024#, #5/31/2024#))
        Assert.AreEqual(0.45, half.QTiempo, 0.000001, "13 working days of 29")
    End Sub

    <Test()> Public Sub LasIncidenciasDeLaLineaQuitanOAnadenDiasConSuPorcentaje()
        Dim linea As Integer = NuevoID()
        Incidencia(Obra, #6/3/2024#, enumiaAfectaFactura.AfectaFactura_Restar, 50, Trab, linea)
        Incidencia(Obra, #6/4/2024#, enumiaAfectaFactura.AfectaFactura_Restar, DBNull.Value, Trab, linea)
        Incidencia(Obra, #6/5/2024#, enumiaAfectaFactura.AfectaFactura_Sumar, 25, Trab, linea)
        Incidencia(Obra, #6/6/2024#, enumiaAfectaFactura.iaNoAfecta, 100, Trab, linea)
        Incidencia(Obra, #6/20/2024#, enumiaAfectaFactura.AfectaFactura_Restar, 100, Trab, linea)

        Dim r As dataCalculoFacturacion = Dias(Calculo(enumTipoFacturacionAlquiler.PorDias, #6/1/2024#, #6/10/2024#, linea:=linea))
        Assert.AreEqual(1.25, r.QTiempoIncidencias, 0.000001, "half a day and a whole one off, a quarter on; 20 June is outside")
        Assert.AreEqual(8.75, r.QTiempo, 0.000001)
    End Sub

    <Test()> Public Sub SinIncidenciasDeLaLineaCuentanLasDelTrabajo()
        Dim trabajo As Integer = Datos.Trabajo(Obra, 1)
        Incidencia(Obra, #6/3/2024#, enumiaAfectaFactura.AfectaFactura_Restar, 100, trabajo)
        Dim r As dataCalculoFacturacion = Dias(Calculo(enumTipoFacturacionAlquiler.PorDias, #6/1/2024#, #6/10/2024#, trabajo:=trabajo, linea:=NuevoID()))
        Assert.AreEqual(9, r.QTiempo, 0.000001)

        ' A line with its own incidents ignores the job's.
        Dim linea As Integer = NuevoID()
        Incidencia(Obra, #6/4/2024#, enumiaAfectaFactura.AfectaFactura_Sumar, 100, trabajo, linea)
        r = Dias(Calculo(enumTipoFacturacionAlquiler.PorDias, #6/1/2024#, #6/10/2024#, trabajo:=trabajo, linea:=linea))
        Assert.AreEqual(11, r.QTiempo, 0.000001)
    End Sub

    <Test()> Public Sub PorDiasLaborablesUnaIncidenciaEnFestivoNoQuitaDias()
        Dim linea As Integer = NuevoID()
        Incidencia(Obra, #5/15/2024#, enumiaAfectaFactura.AfectaFactura_Restar, 100, Trab, linea)
        Incidencia(Obra, #5/16/2024#, enumiaAfectaFactura.AfectaFactura_Restar, 100, Trab, linea)
        Dim r As dataCalculoFacturacion = Dias(Calculo(enumTipoFacturacionAlquiler.PorDiasLaborables, #5/10/2024#, #5/19/2024#, linea:=linea))
        Assert.AreEqual(8, r.QTiempo, 0.000001, "10 days less the holiday of 15 May and the incident of 16 May")
    End Sub

    <Test()> Public Sub LasDemasClasesFacturanUnaUnidadSinIncidencias()
        Dim linea As Integer = NuevoID()
        Incidencia(Obra, #6/3/2024#, enumiaAfectaFactura.AfectaFactura_Restar, 100, Trab, linea)
        Dim r As dataCalculoFacturacion = Dias(Calculo(enumTipoFacturacionAlquiler.Unitario, #6/1/2024#, #6/10/2024#, linea:=linea))
        Assert.AreEqual(1, r.QTiempo, 0.000001)
        Assert.AreEqual(0, r.QTiempoIncidencias, 0.000001)
    End Sub

    <Test()> Public Sub SinFechasElPeriodoEsDeUnDia()
        Dim data As dataConfigCalculoFacturacion = Calculo(enumTipoFacturacionAlquiler.PorDias, Nothing, #6/10/2024#)
        Assert.AreEqual(1, EnLlamada(Function(s) ProcessServer.ExecuteTask(Of dataConfigCalculoFacturacion, Double)(AddressOf CalculoFacturacion.DiferenciaDias, data, s)), 0.000001)
    End Sub

    <Test()> Public Sub UnaVentaDelAlquilerFacturaSoloLoQueQuedaSinFacturar()
        ' 10 sold at 5 on a note of the rental (CalculoFacturacion.CalcularVentas), 4 of them invoiced already: 6 left, 30.
        Dim alb As Integer = NuevoID()
        Dim lin As Integer = NuevoID()
        Dim fra As Integer = NuevoID()
        Fila(New AlbaranVentaCabecera(), "IDAlbaran", alb, "NAlbaran", "AV078-" & alb, "FechaAlbaran", #6/3/2024#, "IDTipoAlbaran", "A078DEP", _
             "IDCliente", Cliente, "IDMoneda", "EUR", "CambioA", 1, "CambioB", 1, "Estado", 0)
        Fila(New AlbaranVentaLinea(), "IDLineaAlbaran", lin, "IDAlbaran", alb, "IDObra", Obra, "IDTrabajo", Trab, "IDArticulo", Material, "QServida", 10, "Precio", 5)
        Fila(New FacturaVentaCabecera(), "IDFactura", fra, "NFactura", "FV078-" & fra, "FechaFactura", #6/10/2024#, "IDCliente", Cliente, "CambioA", 1, "CambioB", 1)
        Fila(New FacturaVentaLinea(), "IDLineaFactura", NuevoID(), "IDFactura", fra, "IDLineaAlbaran", lin, "Cantidad", 4)
        Try
            Dim f As New Filter
            f.Add(New NumberFilterItem("IDObra", Obra))
            Dim data As New dataConfigCalculoFacturacion(#6/30/2024#, f, 0, False, False, enumomACalculoRiesgoCliente.Desactivado)
            Dim r As DataRow = Tarea(Of dataConfigCalculoFacturacion, DataTable)(AddressOf CalculoFacturacion.GetLineasFacturacionAlquiler, data).Select("IDLineaAlbaran = " & lin).Single()
            Assert.AreEqual(6, CDbl(r("QAFacturar")), 0.000001)
            Assert.AreEqual(30, CDbl(r("Importe")), 0.000001)
        Finally
            ' Gone again, so that what the customer's rentals have to bill stays what the seeds give.
            Dim fl As New FacturaVentaLinea
            fl.Delete(fl.Filter(New NumberFilterItem("IDFactura", fra)))
            Dim fc As New FacturaVentaCabecera
            fc.Delete(fc.SelOnPrimaryKey(fra))
            Dim al As New AlbaranVentaLinea
            al.Delete(al.SelOnPrimaryKey(lin))
            Dim ac As New AlbaranVentaCabecera
            ac.Delete(ac.SelOnPrimaryKey(alb))
        End Try
    End Sub

    <Test()> Public Sub LosTotalesDeUnaAgrupacionSumanTodosSusTiposDeIva()
        ' A grouping of the pro-forma report (CalculoFacturacion.CalcularTotalesINF): 100 at 21% and 50 at 10%.
        Dim reducido As String = NuevoCodigo("R")
        Fila(New TipoIva(), "IDTipoIva", reducido, "DescTipoIva", "Reducido " & reducido, "Factor", 10)
        Dim dt As New DataTable
        dt.Columns.Add("IDObra", GetType(Integer))
        dt.Columns.Add("Agrupacion", GetType(String))
        dt.Columns.Add("IDTipoIva", GetType(String))
        dt.Columns.Add("ImporteLineas", GetType(Double))
        dt.Columns.Add("ImporteLineasIVA", GetType(Double))
        dt.Columns.Add("Importetotal", GetType(Double))
        dt.Rows.Add(Obra, "A", Iva, 100, 0, 0)
        dt.Rows.Add(Obra, "A", reducido, 50, 0, 0)
        For Each dr As DataRow In Tarea(Of CalculoFacturacion.DatosCalcTotalesINF, DataTable)(AddressOf CalculoFacturacion.CalcularTotalesINF, New CalculoFacturacion.DatosCalcTotalesINF(dt, 2)).Rows
            Assert.AreEqual(150, CDbl(dr("ImporteLineas")), 0.000001)
            Assert.AreEqual(26, CDbl(dr("ImporteLineasIVA")), 0.000001)
            Assert.AreEqual(176, CDbl(dr("Importetotal")), 0.000001)
        Next
    End Sub

End Class
