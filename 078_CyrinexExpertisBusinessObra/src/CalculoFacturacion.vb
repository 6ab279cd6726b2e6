' Computes rental billing lines for works and service orders up to a calculation date and gathers
' them into one DataTable of due items. GetLineasFacturacionAlquiler loads parameter constants
' first. CalcularLineasFacturacion then fills an empty table, built with the schema from
' GetEstructuraFacturacion, from service orders, delivery notes (by counters or by returns) and
' sales. Every step reads and writes the same dataConfigCalculoFacturacion, including infoCalculo,
' infoAlbaran, Trabajo and dtVencimientos. CalcularDiasAlquiler, NumeroDiasMes and DiferenciaDias
' turn a period into a billable quantity of days or month fractions, after subtracting incident
' days and, for working-day types, non-working days from the works calendar.
Option Compare Text
Option Strict Off
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Partial Public Class CalculoFacturacion

    ''' <summary>
    ''' Entry point. The constants must be loaded before the line calculation, because
    ''' CalcularLineasFacturacion filters delivery notes by ConstantesCalculo.IDTipoSalida and the
    ''' service-order dates are capped at ConstantesCalculo.FechaCalculo.
    ''' </summary>
    <Task()> Public Shared Function GetLineasFacturacionAlquiler(ByVal data As dataConfigCalculoFacturacion, ByVal services As ServiceProvider) As DataTable

        data.ConstantesCalculo = ProcessServer.ExecuteTask(Of Date, dataConstantes)(AddressOf GetDatosConstantesCalculoFacturacion, data.FechaCalculo, services)
        ' CalcularLineasFacturacion also assigns data.dtVencimientos internally, so this
        ' assignment stores the same filled table again.
        data.dtVencimientos = ProcessServer.ExecuteTask(Of dataConfigCalculoFacturacion, DataTable)(AddressOf CalcularLineasFacturacion, data, services)

        ' With risk calculation disabled the raw lines are returned. The two risk modes pass the
        ' whole data object to their own risk process, and any other enum value returns Nothing.
        Select Case data.CalculoRiesgo
            Case enumomACalculoRiesgoCliente.Desactivado
                Return data.dtVencimientos
            Case enumomACalculoRiesgoCliente.PorCliente
                Return ProcessServer.ExecuteTask(Of dataConfigCalculoFacturacion, DataTable)(AddressOf ProcesoCalculoRiesgoPorClienteObra, data, services)
            Case enumomACalculoRiesgoCliente.PorOT
                Return ProcessServer.ExecuteTask(Of dataConfigCalculoFacturacion, DataTable)(AddressOf ProcesoCalculoRiesgoPorCliente, data, services)
            Case Else
                Return Nothing
        End Select

    End Function

#Region " Carga de Datos "

    ''' <summary>
    ''' Reads the rental hour limits and the three delivery-note types (outgoing deposit, rental
    ''' return, consumption) from the parameter object, and stamps them with the calculation date.
    ''' The result is assigned through the function name rather than with Return.
    ''' </summary>
    <Task()> Public Shared Function GetDatosConstantesCalculoFacturacion(ByVal FechaCalculo As Date, ByVal services As ServiceProvider) As dataConstantes

        Dim objParam As New Parametro

        GetDatosConstantesCalculoFacturacion = New dataConstantes
        GetDatosConstantesCalculoFacturacion.LimiteHora = objParam.LimiteHoraAlquiler()
        GetDatosConstantesCalculoFacturacion.LimiteHoraRetorno = objParam.LimiteHoraAlquilerRetorno()

        GetDatosConstantesCalculoFacturacion.IDTipoSalida = objParam.TipoAlbaranDeDeposito()
        GetDatosConstantesCalculoFacturacion.IDTipoRetorno = objParam.TipoAlbaranRetornoAlquiler()
        GetDatosConstantesCalculoFacturacion.IDTipoConsumo = objParam.TipoAlbaranDeConsumo()

        GetDatosConstantesCalculoFacturacion.FechaCalculo = FechaCalculo

    End Function

#End Region

    ''' <summary>
    ''' Order matters: the empty structure is created first, then service orders, delivery notes and
    ''' sales all append rows to the same data.dtVencimientos.
    ''' </summary>
    <Task()> Public Shared Function CalcularLineasFacturacion(ByVal data As dataConfigCalculoFacturacion, ByVal services As ServiceProvider) As DataTable

        Dim dtAlbaranes As DataTable
        Dim drAlbaran As DataRow

        ' The argument is Nothing because GetEstructuraFacturacion ignores its input and only
        ' builds columns.
        data.dtVencimientos = ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf GetEstructuraFacturacion, Nothing, services)

        'Trabajos
        ProcessServer.ExecuteTask(Of dataConfigCalculoFacturacion)(AddressOf CalcularFacturacionOT, data, services)
        'Albaranes
        Dim fAlb As New Filter
        ' The caller's optional filter is combined with the fixed conditions below. Only outgoing
        ' deposit notes with a rental billing type other than 0 are kept.
        If Not data.f Is Nothing Then fAlb.Add(data.f)
        fAlb.Add(New StringFilterItem("IDTipoAlbaran", data.ConstantesCalculo.IDTipoSalida))
        fAlb.Add(New NumberFilterItem("TipoFactAlquiler", FilterOperator.NotEqual, 0))
        ' When TenerEnCuenta is set, only notes whose DiaFacturacion equals data.Dia are billed in
        ' this run.
        If data.TenerEnCuenta Then fAlb.Add(New NumberFilterItem("DiaFacturacion", data.Dia))
        ' Rows come back ordered by IDAlbaran, so the lines for delivery notes are appended in
        ' note order.
        dtAlbaranes = New DataEngine().Filter("vAlquilerFacturacionAlbaranes", fAlb, , "IDAlbaran")
        If Not dtAlbaranes Is Nothing AndAlso dtAlbaranes.Rows.Count > 0 Then
            For Each drAlbaran In dtAlbaranes.Rows
                ' Trabajo is reset to False for each note, after CalcularFacturacionOT left it
                ' True. infoAlbaran is rebuilt from the row, so later tasks see only the current
                ' note.
                data.Trabajo = False
                data.infoAlbaran = New dataAlbaran(drAlbaran)
                ' Notes billed by counters take the counter path. Every other nonzero billing type
                ' is billed from its returns.
                If drAlbaran("TipoFactAlquiler") = enumTipoFacturacionAlquiler.Contadores Then
                    ProcessServer.ExecuteTask(Of dataConfigCalculoFacturacion)(AddressOf CalcularContadores, data, services)
                Else
                    ProcessServer.ExecuteTask(Of dataConfigCalculoFacturacion)(AddressOf CalcularRetornos, data, services)
                End If
            Next
        End If

        'Ventas
        ProcessServer.ExecuteTask(Of dataConfigCalculoFacturacion)(AddressOf CalcularVentas, data, services)

        Return data.dtVencimientos

    End Function

#Region "Facturar por OT"

    ''' <summary>
    ''' Defines the column layout of the due-items table that the calculation steps fill by column
    ''' name (for example Seguimiento, QTiempo and Importe in CalcularFacturacionOT). Renaming or
    ''' removing a column breaks those writers.
    ''' </summary>
    <Task()> Public Shared Function GetEstructuraFacturacion(ByVal data As Object, ByVal services As ServiceProvider) As DataTable

        Dim dtResult As New DataTable

        dtResult.Columns.Add("IDObra", GetType(Integer))
        dtResult.Columns.Add("NObra", GetType(String))
        dtResult.Columns.Add("IDTrabajo", GetType(Integer))
        dtResult.Columns.Add("CodTrabajo", GetType(String))
        dtResult.Columns.Add("PedidoCliente", GetType(String))
        dtResult.Columns.Add("IDLineaMaterial", GetType(Integer))
        dtResult.Columns.Add("TipoFactAlquiler", GetType(Integer))
        dtResult.Columns.Add("IDCliente", GetType(String))
        dtResult.Columns.Add("DescCliente", GetType(String))
        dtResult.Columns.Add("ClienteGenerico", GetType(Boolean))
        dtResult.Columns.Add("IDAlbaran", GetType(Integer))
        dtResult.Columns.Add("NAlbaran", GetType(String))
        dtResult.Columns.Add("IDLineaAlbaran", GetType(Integer))
        dtResult.Columns.Add("IDAlbaranRetorno", GetType(Integer))
        dtResult.Columns.Add("NAlbaranRetorno", GetType(String))
        dtResult.Columns.Add("IDLineaAlbaranRetorno", GetType(Integer))
        dtResult.Columns.Add("FechaDesdeAlquiler", GetType(Date))
        dtResult.Columns.Add("HoraDesdeAlquiler", GetType(String))
        dtResult.Columns.Add("FechaHastaAlquiler", GetType(Date))
        dtResult.Columns.Add("HoraHastaAlquiler", GetType(String))
        dtResult.Columns.Add("FechaDesdeFacturar", GetType(Date))
        dtResult.Columns.Add("HoraDesdeFacturar", GetType(String))
        dtResult.Columns.Add("FechaHastaFacturar", GetType(Date))
        dtResult.Columns.Add("HoraHastaFacturar", GetType(String))
        dtResult.Columns.Add("FechaVencimiento", GetType(Date))
        dtResult.Columns.Add("IDArticulo", GetType(String))
        dtResult.Columns.Add("Lote", GetType(String))
        dtResult.Columns.Add("NSerieObligatorio", GetType(Boolean))
        dtResult.Columns.Add("DescArticulo", GetType(String))
        dtResult.Columns.Add("Regalo", GetType(Boolean))
        dtResult.Columns.Add("IDCentroGestion", GetType(String))
        dtResult.Columns.Add("QServida", GetType(Double))
        dtResult.Columns.Add("QInterna", GetType(Double))
        dtResult.Columns.Add("QAFacturar", GetType(Double))
        dtResult.Columns.Add("QTiempo", GetType(Double))
        dtResult.Columns.Add("QTiempoIncidencias", GetType(Double))
        dtResult.Columns.Add("QContadorInicial", GetType(Double))
        dtResult.Columns.Add("QContadorFinal", GetType(Double))
        dtResult.Columns.Add("Precio", GetType(Double))
        dtResult.Columns.Add("Dto1", GetType(Double))
        dtResult.Columns.Add("Dto2", GetType(Double))
        dtResult.Columns.Add("Dto3", GetType(Double))
        dtResult.Columns.Add("Importe", GetType(Double))
        dtResult.Columns.Add("Seguimiento", GetType(String))
        dtResult.Columns.Add("ConsumoAlquiler", GetType(Boolean))
        dtResult.Columns.Add("IDFormaPago", GetType(String))
        dtResult.Columns.Add("IDCondicionPago", GetType(String))
        dtResult.Columns.Add("IDDiaPago", GetType(String))
        dtResult.Columns.Add("IDMoneda", GetType(String))
        dtResult.Columns.Add("CambioA", GetType(Double))
        dtResult.Columns.Add("CambioB", GetType(Double))
        dtResult.Columns.Add("IDClienteBanco", GetType(Integer))
        dtResult.Columns.Add("FactDiasMinimosObra", GetType(Boolean))
        dtResult.Columns.Add("Especial", GetType(Boolean))
        dtResult.Columns.Add("IDTipoIva", GetType(String))
        dtResult.Columns.Add("IDLineaMaterialEstruAlq", GetType(Integer))
        dtResult.Columns.Add("IDMaterialEstruAlq", GetType(Integer))
        dtResult.Columns.Add("ExcesoContador", GetType(Boolean))

        Return dtResult

    End Function

    ''' <summary>
    ''' Produces one billing line per service-order row with a rental billing type. The billed
    ''' period runs from the order start, or from the day after its last billing, up to its end date
    ''' or the calculation date, whichever is earlier.
    ''' </summary>
    <Task()> Public Shared Sub CalcularFacturacionOT(ByVal data As dataConfigCalculoFacturacion, ByVal services As ServiceProvider)

        Dim dtLineasFacturar As DataTable
        Dim drLineaFactOT As DataRow
        Dim drLinea As DataRow
        Dim strSeguimiento As String

        Dim fTs As New Filter
        If Not data.f Is Nothing Then fTs.Add(data.f)
        fTs.Add(New NumberFilterItem("TipoFactAlquiler", FilterOperator.NotEqual, 0))
        ' The caller's filter is reused here as well, so the same restriction applies to service
        ' orders and to delivery notes.
        dtLineasFacturar = New DataEngine().Filter("vAlquilerFacturacionOT", fTs)
        If Not dtLineasFacturar Is Nothing AndAlso dtLineasFacturar.Rows.Count > 0 Then
            For Each drLineaFactOT In dtLineasFacturar.Rows
                ' Trabajo is set to True and a fresh infoCalculo is created for every row, so no
                ' period or quantity carries over from the previous order.
                data.Trabajo = True
                data.infoCalculo = New dataCalculoFacturacion
                data.infoAlbaran = New dataAlbaran(drLineaFactOT)
                data.infoCalculo.IDTrabajo = drLineaFactOT("IDTrabajo")
                data.infoCalculo.IDObra = drLineaFactOT("IDObra")
                data.infoCalculo.TipoFactAlquiler = drLineaFactOT("TipoFactAlquiler")

                ' An order never billed starts at FechaInicio. Otherwise it starts the day after
                ' FechaUltimaFacturacion, e.g. last billed 31 Jan gives a start of 1 Feb, so no
                ' day is billed twice.
                If Length(drLineaFactOT("FechaUltimaFacturacion")) = 0 Then
                    data.infoCalculo.FechaDesdeAlquiler = drLineaFactOT("FechaInicio")
                    data.infoCalculo.FechaDesdeFacturar = drLineaFactOT("FechaInicio")
                Else
                    data.infoCalculo.FechaDesdeAlquiler = DateAdd(DateInterval.Day, 1, drLineaFactOT("FechaUltimaFacturacion"))
                    data.infoCalculo.FechaDesdeFacturar = DateAdd(DateInterval.Day, 1, drLineaFactOT("FechaUltimaFacturacion"))
                End If

                ' An open-ended order, or one ending after the calculation date, is billed only up
                ' to the calculation date. E.g. FechaFin empty and calculation on 28 Feb gives 1
                ' Feb to 28 Feb.
                If Length(drLineaFactOT("FechaFin")) = 0 OrElse drLineaFactOT("FechaFin") > data.ConstantesCalculo.FechaCalculo Then
                    data.infoCalculo.FechaHastaAlquiler = data.ConstantesCalculo.FechaCalculo
                    data.infoCalculo.FechaHastaFacturar = data.ConstantesCalculo.FechaCalculo
                Else
                    data.infoCalculo.FechaHastaAlquiler = drLineaFactOT("FechaFin")
                    data.infoCalculo.FechaHastaFacturar = drLineaFactOT("FechaFin")
                End If

                ' The new row is not in the table yet. It is added at the end only if it has time
                ' to bill.
                drLinea = ProcessServer.ExecuteTask(Of dataConfigCalculoFacturacion, DataRow)(AddressOf NuevoVencimiento, data, services)
                drLinea("Seguimiento") = AdminData.GetMessageText("Facturación por órdenes de servicio con gestión de alquiler.") & vbNewLine

                ' Fills infoCalculo.QTiempo and QTiempoIncidencias as a side effect and returns
                ' the trace text that is appended to Seguimiento.
                strSeguimiento = ProcessServer.ExecuteTask(Of dataConfigCalculoFacturacion, String)(AddressOf CalcularDiasAlquiler, data, services)
                drLinea("Seguimiento") = drLinea("Seguimiento") & strSeguimiento

                ' A service order is billed as one unit, so the amount depends only on the time
                ' quantity and the price.
                drLinea("QInterna") = 1
                drLinea("QAFacturar") = 1
                drLinea("QTiempo") = data.infoCalculo.QTiempo
                drLinea("QTiempoIncidencias") = data.infoCalculo.QTiempoIncidencias
                drLinea("Precio") = drLineaFactOT("Precio")
                ' Importe = QTiempo × Precio, e.g. 0.5 months at 1200 gives 600. Late binding
                ' under Option Strict Off multiplies the row values directly.
                drLinea("Importe") = drLinea("QTiempo") * drLineaFactOT("Precio")

                ' A zero or negative time quantity (for example when incident days cover the whole
                ' period) produces no line.
                If drLinea("QTiempo") > 0 Then data.dtVencimientos.Rows.Add(drLinea) ' Si no tiene días a facturar no genera linea de facturación

            Next

        End If

    End Sub

#Region " Cálculo días a facturar "

    ''' <summary>
    ''' Sets infoCalculo.QTiempo and QTiempoIncidencias for the current period and returns a trace
    ''' text. Monthly types return a fraction of a month, daily types return a day count, and any
    ''' other type returns a fixed quantity of 1.
    ''' </summary>
    <Task()> Public Shared Function CalcularDiasAlquiler(ByVal data As dataConfigCalculoFacturacion, ByVal services As ServiceProvider) As String

        Dim SegCalculoAlquiler As String = String.Empty
        Dim objDias As IncidenciasAlquiler.DatosDiasIncididenciasAlqFacturacion
        Dim iDiasMesAno As Integer
        Dim wTolerancia As Double = 0

        ' The billing type is taken from infoAlbaran, so it overwrites whatever the caller put
        ' into infoCalculo.TipoFactAlquiler.
        data.infoCalculo.TipoFactAlquiler = data.infoAlbaran.TipoFactAlquiler

        objDias = New IncidenciasAlquiler.DatosDiasIncididenciasAlqFacturacion(data.infoCalculo, False)
        ' Incident days are computed for every type, but the final else branch discards them.
        data.infoCalculo.QTiempoIncidencias = ProcessServer.ExecuteTask(Of IncidenciasAlquiler.DatosDiasIncididenciasAlqFacturacion, Double)(AddressOf IncidenciasAlquiler.NumDiasIncidenciasAlquilerFacturacion, objDias, services)

        'Para las facturaciones por meses el calculo es menos generico y se obliga a que cuenten meses completos
        If data.infoAlbaran.TipoFactAlquiler = enumTipoFacturacionAlquiler.PorMeses Or _
           data.infoAlbaran.TipoFactAlquiler = enumTipoFacturacionAlquiler.PorMesesDiasLaborables Then
            'Contamos los días de cada mes, pues cada mes pueden tener un número de días diferentes
            iDiasMesAno = ProcessServer.ExecuteTask(Of dataConfigCalculoFacturacion, Integer)(AddressOf NumeroDiasMes, data, services)

            'Si es por dias de semana o laborables se monta el filtro para obtener los dias a restar
            'Si es por dias absoultos simplemente le obligamos a que cuente meses completos
            wTolerancia = 0
            ' For the monthly working-day type, the numerator is the working days in the period
            ' from DiferenciaDias. For plain monthly billing it is the inclusive calendar-day
            ' count, e.g. 1 Feb to 28 Feb gives 27 + 1 = 28.
            If data.infoAlbaran.TipoFactAlquiler = enumTipoFacturacionAlquiler.PorMesesDiasLaborables Then
                wTolerancia = ProcessServer.ExecuteTask(Of dataConfigCalculoFacturacion, Double)(AddressOf DiferenciaDias, data, services) ' debemos quitarle al total de dias de mes los dias de tolerancia
            Else 'Periodificado por Meses (meses completos)
                wTolerancia = DateDiff("d", data.infoCalculo.FechaDesdeFacturar, data.infoCalculo.FechaHastaFacturar) + 1
            End If

            ' Example: 28 period days, no incidents and NumeroDiasMes of 28 give 1.00 month. With
            ' 7 incident days the result is 21 / 28 = 0.75. NumeroDiasMes never returns 0, so the
            ' division is defined.
            data.infoCalculo.QTiempo = xRound((wTolerancia - data.infoCalculo.QTiempoIncidencias) / iDiasMesAno, 2)

            If data.infoAlbaran.TipoFactAlquiler = enumTipoFacturacionAlquiler.PorMeses Then
                SegCalculoAlquiler = SegCalculoAlquiler & AdminData.GetMessageText(" Tipo Facturación por Meses. ") & vbNewLine
            Else
                SegCalculoAlquiler = SegCalculoAlquiler & AdminData.GetMessageText(" Tipo Facturación por Meses por Días Laborables. ") & vbNewLine
            End If
        ElseIf data.infoAlbaran.TipoFactAlquiler = enumTipoFacturacionAlquiler.PorDias Or _
               data.infoAlbaran.TipoFactAlquiler = enumTipoFacturacionAlquiler.PorDiasLaborables Then
            ' Daily types bill the inclusive day count from DiferenciaDias minus incident days,
            ' e.g. 1 Mar to 10 Mar with 2 incident days gives 10 − 2 = 8.
            data.infoCalculo.QTiempo = ProcessServer.ExecuteTask(Of dataConfigCalculoFacturacion, Double)(AddressOf DiferenciaDias, data, services)
            data.infoCalculo.QTiempo = data.infoCalculo.QTiempo - data.infoCalculo.QTiempoIncidencias

            If data.infoAlbaran.TipoFactAlquiler = enumTipoFacturacionAlquiler.PorDias Then
                SegCalculoAlquiler = SegCalculoAlquiler & AdminData.GetMessageText(" Tipo Facturación por Días Naturales. ") & vbNewLine
            Else
                SegCalculoAlquiler = SegCalculoAlquiler & AdminData.GetMessageText(" Tipo Facturación por Días Laborables. ") & vbNewLine
            End If
        Else
            ' Types that are neither monthly nor daily are billed as one unit. Incidents are
            ' zeroed here, so no incident line appears in the trace.
            data.infoCalculo.QTiempo = 1
            data.infoCalculo.QTiempoIncidencias = 0
        End If

        ' The incident count is added to the trace only when it is nonzero.
        If data.infoCalculo.QTiempoIncidencias <> 0 Then
            SegCalculoAlquiler = SegCalculoAlquiler & AdminData.GetMessageText(" Días de Incidencia. ") & CStr(data.infoCalculo.QTiempoIncidencias) & vbNewLine
        End If
        Return SegCalculoAlquiler

    End Function

    ''' <summary>
    ''' Returns the length of the month the period is measured against, used as the divisor in
    ''' CalcularDiasAlquiler. The month ends on the billing day (or the calculation date) and starts
    ''' one month earlier.
    ''' </summary>
    <Task()> Public Shared Function NumeroDiasMes(ByVal data As dataConfigCalculoFacturacion, ByVal services As ServiceProvider) As Integer

        ' Dias del mes
        Dim iDias As Integer
        Dim FechaHasta As Date
        Dim FechaAnterior As Date
        Dim dtCalendario As DataTable
        Dim fCal As Filter

        'calculamos la fecha anterior a que comienza el mes 
        'en la que empieza a facturar el albarán
        If data.infoAlbaran.DiaFacturacion > 1 Then
            ' With a billing day after the 1st, the month runs from that day in the previous month
            ' to that day in the calculation month. E.g. day 16 and a calculation on 20 Mar gives
            ' 16 Feb to 16 Mar, which is 28 days in a non-leap year.
            FechaHasta = New Date(Year(data.FechaCalculo), Month(data.FechaCalculo), data.infoAlbaran.DiaFacturacion)
            FechaAnterior = DateAdd("m", -1, FechaHasta)
        Else
            ' Otherwise the month runs from the last day of the previous month to the calculation
            ' date. E.g. a calculation on 28 Feb gives 31 Jan to 28 Feb, which is 28 days.
            FechaHasta = New Date(Year(data.FechaCalculo), Month(data.FechaCalculo), Day(data.FechaCalculo))
            FechaAnterior = New Date(Year(data.FechaCalculo), Month(data.FechaCalculo), 1)
            FechaAnterior = FechaAnterior.AddDays(-1)
        End If

        'calculamos el número de días del mes, desde el día anterior hasta el primer día del siguiente mes
        'con esta diferencia de días, tendremos el número de días de ese mes para ser mensualizado
        'Los días corresponden al mes anterior al calculo, por ejemplo, si calculamos el 2ª quincena de Enero (de 16 a 30), la facturación
        'realmente corresponderia a Febrero y tenemos que tener en cuenta el mes de Enero
        iDias = DateDiff("d", FechaAnterior, FechaHasta)

        ' For the monthly working-day type, the divisor drops every calendar row of the works with
        ' TipoDia other than 0 in the half-open range [FechaAnterior, FechaHasta).
        If data.infoCalculo.TipoFactAlquiler = enumTipoFacturacionAlquiler.PorMesesDiasLaborables Then
            'Restamos los días no laborables (festivos) 
            'Controlamos la existencia del calendario en cada obra
            fCal = New Filter
            fCal.Add(New NumberFilterItem("IDObra", data.infoCalculo.IDObra))
            fCal.Add(New DateFilterItem("Fecha", FilterOperator.GreaterThanOrEqual, FechaAnterior))
            fCal.Add(New DateFilterItem("Fecha", FilterOperator.LessThan, FechaHasta))
            fCal.Add(New NumberFilterItem("TipoDia", FilterOperator.NotEqual, 0))

            dtCalendario = New CalendarioObra().Filter(fCal)
            If Not dtCalendario Is Nothing AndAlso dtCalendario.Rows.Count > 0 Then
                iDias = iDias - dtCalendario.Rows.Count
            End If
        End If

        ' A result of 0 falls back to 30 days, which keeps the monthly division in
        ' CalcularDiasAlquiler away from zero.
        If iDias <> 0 Then
            NumeroDiasMes = iDias
        Else
            NumeroDiasMes = 30
        End If

    End Function

    ''' <summary>
    ''' Returns an inclusive day count between FechaDesdeFacturar and FechaHastaFacturar. For
    ''' working-day types it subtracts the works calendar rows with TipoDia 1 that fall inside that
    ''' range, bounds included.
    ''' </summary>
    <Task()> Public Shared Function DiferenciaDias(ByVal data As dataConfigCalculoFacturacion, ByVal services As ServiceProvider) As Double

        Dim DiasNoLab As Integer
        Dim dtDiasNoLab As DataTable
        Dim filtro As Filter

        ' Days are counted only when both dates are set and the note has a real works (IDObra not
        ' −1). Otherwise the function value stays at its default 0, and the final +1 makes it
        ' return 1.
        If data.infoCalculo.FechaHastaFacturar <> Nothing And Not data.infoAlbaran.IDObra = -1 And data.infoCalculo.FechaDesdeFacturar <> Nothing Then
            DiasNoLab = 0

            If data.infoAlbaran.TipoFactAlquiler = enumTipoFacturacionAlquiler.PorDiasLaborables Or _
                data.infoAlbaran.TipoFactAlquiler = enumTipoFacturacionAlquiler.PorMesesDiasLaborables Then
                filtro = New Filter
                filtro.Add(New NumberFilterItem("IDObra", data.infoAlbaran.IDObra))
                filtro.Add(New NumberFilterItem("TipoDia", 1))
                filtro.Add(New DateFilterItem("Fecha", FilterOperator.GreaterThanOrEqual, data.infoCalculo.FechaDesdeFacturar))
                filtro.Add(New DateFilterItem("Fecha", FilterOperator.LessThanOrEqual, data.infoCalculo.FechaHastaFacturar))
                ' Example: 1 Mar to 10 Mar with 2 matching calendar rows gives DiasNoLab = 2.
                dtDiasNoLab = New DataEngine().Filter("tbCalendarioObra", filtro)
                If Not dtDiasNoLab Is Nothing Then
                    DiasNoLab = dtDiasNoLab.Rows.Count
                End If
            End If

            ' Continuing the example, DateDiff gives 9 and subtracting DiasNoLab gives 9 − 2 = 7.
            DiferenciaDias = DateDiff(DateInterval.Day, data.infoCalculo.FechaDesdeFacturar, data.infoCalculo.FechaHastaFacturar) - DiasNoLab
        End If
        ' The +1 makes the count inclusive of both ends, so the example returns 8. It applies on
        ' every path, including when the date check failed.
        DiferenciaDias = DiferenciaDias + 1

    End Function

#End Region

#End Region

End Class
