' Builds and maintains a work item's progress periods, stored as ObraTrabajoAvance rows keyed by
' IDTrabajo. GenerarPeriodos deletes the existing periods and recreates them. It splits the work
' item's date range with CalcularPeriodoFinal and CalcularFechaFin and spreads the non-zero QPrev
' total evenly over the new periods. ActualizarAvanceReal copies real progress quantities into the
' open automatic period whose dates contain each record's creation date. RehacerPeriodos takes the
' gap between planned and real progress and puts it back into the plan: into one period, over the
' periods after the last closed one, or into a new period after the last. Each of these three
' marks the rows it changes with PeriodoRecalculado, and the first two skip rows already marked.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.Negocio.tablas
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General

Public Class AvanceTrabajo
    ''' <summary>
    ''' Does nothing when the view returns no rows for the work item. Otherwise it always deletes
    ''' the old periods, then writes Periodos new rows whose dates chain end to start. The data
    ''' object is used as a moving cursor, so a fresh instance is needed for each call.
    ''' </summary>
    <Task()> Public Shared Sub GenerarPeriodos(ByVal data As dataGeneraPeriodos, ByVal services As ServiceProvider)
        '3. Comprobamos que existen trabajos para generar el avande de las obras
        '   Si existen trabajos
        '   Recorremos la tabla de Trabajos
        '       Generamos los periodos g¡para cada obra
        '           Para generar los periodos hay que tener en cuenta:
        '               - fecha de inicio y fecha fin del trabajo
        '               - periodos para cada trabajo
        '               -   tipo de periodo Semanal, mensual, anual
        '               - número de periodos a generar
        Dim dt As DataTable
        Dim oDE As DataEngine

        'Aqui se obtiene el total de las Qprev para mostrarlo en pantalla.
        oDE = New DataEngine

        ' Only the QPrev column of this view is read, and only to build the total spread over the
        ' periods.
        dt = oDE.Filter("vNegTrabajoAvancePrevisto", New NumberFilterItem("IDTrabajo", data.IDTrabajo))

        'Aquí se obtiene la qprev real y se calcula el porcentaje 100% =QPrev que tiene la obra
        Dim TotalQprev As Double = 0

        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            Dim f As String
            Dim OSalida As DataTable

            Dim row As DataRow

            Dim filterQprev As NumberFilterItem

            ' Rows with a QPrev of zero are left out of the total; they would add nothing to it
            ' anyway.
            filterQprev = New NumberFilterItem("QPrev", FilterOperator.Distinct, 0)
            f = filterQprev.Compose(New AdoFilterComposer)
            For Each row In dt.Select(f)
                ' TotalQprev is a Double, so each QPrev is added without rounding.
                TotalQprev = TotalQprev + row("QPrev")
            Next


            Dim Periodos As Integer
            Dim AvancePrevisto As Double
            Dim PorcentajePrevisto As Double

            ' A Periodo of zero gives 0 here, and an unmatched TipoPeriodo does too.
            Periodos = ProcessServer.ExecuteTask(Of dataGeneraPeriodos, Integer)(AddressOf CalcularPeriodoFinal, data, services)
            AvancePrevisto = 0
            If Periodos <> 0 Then
                ' Example: a QPrev total of 1000 over 3 periods gives 333.33 per period; the rows
                ' then add up to 999.99, and the leftover is not placed anywhere.
                AvancePrevisto = xRound(TotalQprev / Periodos, 2)
            End If

            PorcentajePrevisto = 0
            ' The share is taken from the rounded amount: 100 * 333.33 / 1000 gives 33.33 for each
            ' period.
            If TotalQprev <> 0 Then PorcentajePrevisto = xRound(100 * AvancePrevisto / TotalQprev, 2)
            'Borramos el avance de los trabajos antes de generar los nuevos.
            ProcessServer.ExecuteTask(Of Integer)(AddressOf BorrarAvance, data.IDTrabajo, services)

            ' The old periods have just been deleted even if Periodos is 0, so in that case the
            ' work item is left with no period rows.
            OSalida = New ObraTrabajoAvance().AddNew
            For i As Integer = 1 To Periodos
                Dim drRow As DataRow

                drRow = OSalida.NewRow
                drRow("IDAvance") = AdminData.GetAutoNumeric
                drRow("IDTrabajo") = data.IDTrabajo
                drRow("TipoPeriodo") = data.TipoPeriodo
                drRow("Periodo") = i
                drRow("FechaInicio") = data.FechaInicio
                ' The last period always ends on the work item's end date, whatever length
                ' CalcularFechaFin would give. This absorbs any remainder from rounding the period
                ' count.
                If i = Periodos Then
                    data.FechaFin = data.FechaFinTrabajo
                Else
                    data.FechaFin = ProcessServer.ExecuteTask(Of dataGeneraPeriodos, Date)(AddressOf CalcularFechaFin, data, services)
                End If
                drRow("FechaFin") = data.FechaFin
                ' The next period starts the day after this one ends. Because this changes
                ' data.FechaInicio, CalcularFechaFin works from the new start on the next pass.
                data.FechaInicio = data.FechaFin.AddDays(1)
                ' When planned progress is not requested, the rows are still created, but with
                ' zero planned amounts.
                If data.AvancePrevisto = True Then
                    drRow("PorcentajePrevisto") = PorcentajePrevisto
                    drRow("AvancePrevisto") = AvancePrevisto
                Else
                    drRow("PorcentajePrevisto") = 0
                    drRow("AvancePrevisto") = 0
                End If
                drRow("AvReal") = xRound(data.AvanceReal, 2)
                drRow("AvanceAutomatico") = data.AvanceAutomatico
                drRow("Cerrado") = False
                drRow("PeriodoRecalculado") = False
                drRow("AvancePrevistoCliente") = 0
                drRow("PorcentajePrevistoCliente") = 0
                drRow("AvanceRealCliente") = 0
                drRow("PorcentajeRealCliente") = 0
                drRow("AvancePrevistoProduccion") = 0
                drRow("PorcentajePrevistoProduccion") = 0
                drRow("AvanceRealProduccion") = 0
                drRow("PorcentajeRealProduccion") = 0
                OSalida.Rows.Add(drRow)
            Next
            BusinessHelper.UpdateTable(OSalida)
        End If
    End Sub

    ''' <summary>
    ''' Carries the inputs of GenerarPeriodos. Periodo is the number of TipoPeriodo units in each
    ''' generated period.
    ''' </summary>
    <Serializable()> Public Class dataGeneraPeriodos
        Public IDTrabajo As Integer
        Public FechaInicioTrabajo As Date
        Public FechaFinTrabajo As Date
        Public Periodo As Integer
        Public TipoPeriodo As enumcpPeriodo
        Public AvancePrevisto As Boolean
        Public Porcentaje As Double
        Public AvanceReal As Boolean
        Public AvanceAutomatico As Boolean
        ''' <summary>
        ''' Friend cursor fields. The constructor sets both to the work item's start, and
        ''' GenerarPeriodos moves them forward one period at a time.
        ''' </summary>
        Friend FechaInicio As Date
        Friend FechaFin As Date
        Public Sub New(ByVal IDTrabajo As Integer, ByVal FechaInicioTrabajo As DateTime, ByVal FechaFinTrabajo As DateTime, ByVal TipoPeriodo As enumcpPeriodo, ByVal Periodo As Integer, Optional ByVal AvancePrevisto As Boolean = False, Optional ByVal AvanceReal As Boolean = False, Optional ByVal AvanceAutomatico As Boolean = False)
            Me.IDTrabajo = IDTrabajo
            Me.FechaInicioTrabajo = FechaInicioTrabajo
            Me.FechaFinTrabajo = FechaFinTrabajo
            Me.TipoPeriodo = TipoPeriodo
            Me.Periodo = Periodo
            Me.AvancePrevisto = AvancePrevisto
            Me.AvanceReal = AvanceReal
            Me.AvanceAutomatico = AvanceAutomatico
            Me.FechaInicio = FechaInicioTrabajo
            Me.FechaFin = FechaInicioTrabajo
        End Sub
    End Class

    ''' <summary>
    ''' Counts the date units between the work item's start and end, inclusive of both ends, then
    ''' divides by the units per period. Example: Mensual from the 1st of one month to the last day
    ''' of the month two later gives 2 + 1 = 3 months; with Periodo 1 that is 3 periods.
    ''' </summary>
    <Task()> Public Shared Function CalcularPeriodoFinal(ByVal data As dataGeneraPeriodos, ByVal services As ServiceProvider) As Integer
        Dim Periodos As Integer

        ' Returning first prevents division by zero below.
        If data.Periodo = 0 Then Return 0
        Select Case data.TipoPeriodo
            Case enumcpPeriodo.Semanal
                ' The Semanal case counts days, not weeks. A start and end on the same day give 1.
                Periodos = DateDiff(DateInterval.Day, data.FechaInicioTrabajo, data.FechaFinTrabajo) + 1
            Case enumcpPeriodo.Semana
                ' Weeks start on Monday here, so two dates in the same Monday-to-Sunday week give
                ' a difference of 0 and a count of 1.
                Periodos = DateDiff(DateInterval.WeekOfYear, data.FechaInicioTrabajo, data.FechaFinTrabajo, FirstDayOfWeek.Monday, FirstWeekOfYear.FirstFourDays) + 1
            Case enumcpPeriodo.Mensual
                Periodos = DateDiff(DateInterval.Month, data.FechaInicioTrabajo, data.FechaFinTrabajo, FirstDayOfWeek.Monday, FirstWeekOfYear.FirstFourDays) + 1
            Case enumcpPeriodo.Anual
                ' Like the other cases, +1 counts the starting year, so dates within one
                ' calendar year give 1 period.
                Periodos = DateDiff(DateInterval.Year, data.FechaInicioTrabajo, data.FechaFinTrabajo) + 1
        End Select
        ' "/" divides as floating point, and CInt rounds the result to the nearest whole number,
        ' with halves going to the even number. Example: 10 days with Periodo 4 is 2.5 and gives
        ' 2; 14 days is 3.5 and gives 4.
        Return CInt(Periodos / data.Periodo)
    End Function
    ''' <summary>
    ''' Gives the last day of a period that starts at data.FechaInicio and covers Periodo units of
    ''' the period type. An unmatched type gives a one-day period.
    ''' </summary>
    <Task()> Public Shared Function CalcularFechaFin(ByVal data As dataGeneraPeriodos, ByVal services As ServiceProvider) As Date
        Select Case data.TipoPeriodo
            Case enumcpPeriodo.Semana
                ' Example: a start on the 1st with Periodo 2 adds 13 days and ends on the 14th.
                Return data.FechaInicio.AddDays((7 * data.Periodo) - 1)
            Case enumcpPeriodo.Semanal
                Return data.FechaInicio.AddDays(data.Periodo - 1)
            Case enumcpPeriodo.Mensual
                ' AddMonths keeps the day when it can, and otherwise moves it to the last day of
                ' the target month. From the 31st of a month followed by a 30-day month, Periodo 1
                ' lands on the 30th, so the period ends on the 29th.
                Return data.FechaInicio.AddMonths(data.Periodo).AddDays(-1)
            Case enumcpPeriodo.Anual
                Return data.FechaInicio.AddYears(data.Periodo).AddDays(-1)
        End Select
        Return data.FechaInicio
    End Function

    ''' <summary>
    ''' For each progress record of the work item, this finds the open automatic period whose dates
    ''' contain the record's creation date and writes the real quantity into it. Each record saves
    ''' its own period row. When two records fall in the same period, the later one's values are the
    ''' ones kept.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarAvanceReal(ByVal IDTrabajo As Integer, ByVal services As ServiceProvider)
        If IDTrabajo <= 0 Then Exit Sub

        Dim oDE As New Cyrinex.Expertis.Engine.BE.DataEngine
        Dim oDs As DataTable
        Dim Filter As New Cyrinex.Expertis.Engine.Filter
        Filter.Add(New Cyrinex.Expertis.Engine.NumberFilterItem("IDTrabajo", IDTrabajo))
        ' The records are requested in FechaCreacion order, which decides which record writes last
        ' when several fall in the same period.
        oDs = oDE.Filter("vNegObrasActualizarAvanceReal", Filter, "", "FechaCreacion")
        If Not IsNothing(oDs) AndAlso oDs.Rows.Count > 0 Then
            Dim Res As String
            ' The transaction is opened once, before any period is saved.
            ProcessServer.ExecuteTask(Of Object)(AddressOf Comunes.BeginTransaction, Nothing, services)
            For Each row As DataRow In oDs.Select()
                ' The same Filter object is rebuilt for each record, so it must be cleared first;
                ' otherwise the date conditions of earlier records would pile up.
                Filter.Clear()
                Filter.Add(New Cyrinex.Expertis.Engine.NumberFilterItem("IDTrabajo", IDTrabajo))
                Filter.Add(New DateFilterItem("FechaFin", FilterOperator.GreaterThanOrEqual, row("FechaCreacion")))
                Filter.Add(New DateFilterItem("FechaInicio", FilterOperator.LessThanOrEqual, row("FechaCreacion")))
                Filter.Add(New BooleanFilterItem("AvanceAutomatico", True))
                Filter.Add(New BooleanFilterItem("Cerrado", False))
                ' Together the two date conditions pick the period with FechaInicio <=
                ' FechaCreacion <= FechaFin. Closed and manual periods are never touched. TOP 1
                ' limits the result to one row.
                Dim dt As DataTable = oDE.Filter("tbObraTrabajoAvance", Filter, "TOP 1 *")
                If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                    Res = Filter.Compose(New AdoFilterComposer)
                    ' The same conditions are applied again in memory to the fetched row, which is
                    ' then sorted by FechaFin.
                    For Each rowAvance As DataRow In dt.Select(Res, "FechaFin")
                        Select Case CType(row("TipoCertificacion"), enumTipoCertificacion)
                            Case enumTipoCertificacion.Cliente
                                rowAvance("AvanceRealCliente") = row("QPI")
                                ' The percentage is real over planned quantity. Example: QPI 250
                                ' with QPrev 1000 gives 25.
                                rowAvance("PorcentajeRealCliente") = xRound((100 * row("QPI")) / row("QPrev"), 2)
                            Case enumTipoCertificacion.Produccion
                                rowAvance("AvanceRealProduccion") = row("QPI")
                                rowAvance("PorcentajeRealProduccion") = xRound((100 * row("QPI")) / row("QPrev"), 2)
                            Case enumTipoCertificacion.Ambos
                                rowAvance("AvanceRealCliente") = row("QPI")
                                rowAvance("PorcentajeRealCliente") = xRound((100 * row("QPI")) / row("QPrev"), 2)
                                ' For Ambos, the production fields are copied from the client
                                ' values just set, so the two always match.
                                rowAvance("AvanceRealProduccion") = rowAvance("AvanceRealCliente")
                                rowAvance("PorcentajeRealProduccion") = rowAvance("PorcentajeRealCliente")

                        End Select
                    Next
                    BusinessHelper.UpdatePackage(New UpdatePackage(GetType(ObraTrabajoAvance).Name, dt))
                End If
            Next

        End If
    End Sub

    ''' <summary>
    ''' Deletes every ObraTrabajoAvance row of the work item, including closed ones, because only
    ''' IDTrabajo is filtered.
    ''' </summary>
    <Task()> Public Shared Sub BorrarAvance(ByVal IDTrabajo As Integer, ByVal services As ServiceProvider)
        'Borramos el avance de los trabajos.
        Dim ot As New ObraTrabajoAvance
        Dim dt As DataTable

        dt = ot.Filter(New NumberFilterItem("IDTrabajo", IDTrabajo))
        ' An empty result is skipped, so Delete is only called with rows to remove.
        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then ot.Delete(dt)
    End Sub

#Region " Rehacer periodos "

    ''' <summary>
    ''' Carries the inputs of RehacerPeriodos. Accion chooses the routine, and CalcularRespecto
    ''' chooses whether the client or the production real progress is compared with the plan.
    ''' </summary>
    <Serializable()> Public Class dataRehacerPeriodos
        Public Enum enumRehacerPeriodos As Integer
            IndicarPeriodo
            RepartirDiferencias
            CrearNuevoPeriodo
        End Enum
        Public Enum enumCalcularDiferencia As Integer
            PorCliente
            PorProduccion
        End Enum
        Public IDTrabajo As Integer
        Public Accion As enumRehacerPeriodos
        Public CalcularRespecto As enumCalcularDiferencia
        Public Periodo As Integer
        Public UltimoPeriodoCerrado As Integer

        ''' <summary>
        ''' Periodo and UltimoPeriodoCerrado default to -1. IncrementarPeriodo does nothing with a
        ''' Periodo of -1, so that action needs an explicit period.
        ''' </summary>
        Public Sub New(ByVal IDTrabajo As Integer, ByVal Accion As enumRehacerPeriodos, ByVal CalcularRespecto As enumCalcularDiferencia, Optional ByVal Periodo As Integer = -1, Optional ByVal UltimoPeriodoCerrado As Integer = -1)
            Me.IDTrabajo = IDTrabajo
            Me.Accion = Accion
            Me.CalcularRespecto = CalcularRespecto
            Me.Periodo = Periodo
            Me.UltimoPeriodoCerrado = UltimoPeriodoCerrado
        End Sub
    End Class

    ''' <summary>
    ''' Each action is run as its own task. An Accion value outside the enum does nothing.
    ''' </summary>
    <Task()> Public Shared Sub RehacerPeriodos(ByVal data As dataRehacerPeriodos, ByVal services As ServiceProvider)
        Select Case data.Accion
            Case dataRehacerPeriodos.enumRehacerPeriodos.IndicarPeriodo
                ProcessServer.ExecuteTask(Of dataRehacerPeriodos)(AddressOf IncrementarPeriodo, data, services)
            Case dataRehacerPeriodos.enumRehacerPeriodos.RepartirDiferencias
                ProcessServer.ExecuteTask(Of dataRehacerPeriodos)(AddressOf RepartirDiferenciasEnPeriodos, data, services)
            Case dataRehacerPeriodos.enumRehacerPeriodos.CrearNuevoPeriodo
                ProcessServer.ExecuteTask(Of dataRehacerPeriodos)(AddressOf RepartirDiferenciasEnNuevoPeriodo, data, services)
        End Select
    End Sub

    ''' <summary>
    ''' Adds the gap between planned and real progress to one chosen period. Only periods that
    ''' already have some real progress count toward the gap. Example: two such periods planned at
    ''' 300 each, with client real 250 and 280, give 600 - 530 = 70, so a chosen period planned at
    ''' 300 becomes 370.
    ''' </summary>
    <Task()> Public Shared Sub IncrementarPeriodo(ByVal data As dataRehacerPeriodos, ByVal services As ServiceProvider)
        If data.IDTrabajo > 0 AndAlso data.Periodo > 0 Then
            Dim dt As DataTable
            Dim f As New Filter

            f.Add(New NumberFilterItem("IDTrabajo", data.IDTrabajo))
            dt = New ObraTrabajoAvance().Filter(f)
            If dt.Rows.Count > 0 Then
                Dim OFDif As Filter
                Dim Res As String

                ' A period counts when either of its real columns is non-zero (OR), whichever
                ' column CalcularRespecto picks.
                OFDif = New Filter(FilterUnionOperator.Or)
                OFDif.Add(New NumberFilterItem("AvanceRealCliente", FilterOperator.Distinct, 0))
                OFDif.Add(New NumberFilterItem("AvanceRealProduccion", FilterOperator.Distinct, 0))
                Res = OFDif.Compose(New AdoFilterComposer)

                ' Only one of the two real totals is filled; the other stays 0. That is why
                ' subtracting both below gives the gap for the chosen side only.
                Dim AvancePrevistoAcumulado As Double = SumaCompute(dt, "SUM(AvancePrevisto) ", Res)
                Dim AvanceRealClienteAcumulado As Double = 0
                Dim AvanceRealProduccionAcumulado As Double = 0
                If data.CalcularRespecto = dataRehacerPeriodos.enumCalcularDiferencia.PorCliente Then
                    AvanceRealClienteAcumulado = SumaCompute(dt, "SUM(AvanceRealCliente) ", Res)
                Else
                    AvanceRealProduccionAcumulado = SumaCompute(dt, "SUM(AvanceRealProduccion) ", Res)
                End If

                ' The work item filter is reused with the period number added, to find the target
                ' row within the rows already loaded.
                f.Add(New NumberFilterItem("Periodo", data.Periodo))
                Res = f.Compose(New AdoFilterComposer)
                Dim dr() As DataRow = dt.Select(Res)
                If dr.Length > 0 Then
                    ' A period already recalculated keeps its value, so running this again does
                    ' not add the gap twice. The table is still saved either way.
                    If Not dr(0)("PeriodoRecalculado") Then
                        dr(0)("AvancePrevisto") = dr(0)("AvancePrevisto") + (AvancePrevistoAcumulado - AvanceRealClienteAcumulado - AvanceRealProduccionAcumulado)
                        dr(0)("PeriodoRecalculado") = True
                    End If
                    BusinessHelper.UpdateTable(dt)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Spreads the same gap evenly over the periods after the last closed one. Periods already
    ''' recalculated are skipped, so their share is not moved anywhere else.
    ''' </summary>
    <Task()> Public Shared Sub RepartirDiferenciasEnPeriodos(ByVal data As dataRehacerPeriodos, ByVal services As ServiceProvider)
        If data.IDTrabajo > 0 Then
            Dim dt As DataTable
            Dim f As New Filter

            f.Add(New NumberFilterItem("IDTrabajo", data.IDTrabajo))
            dt = New ObraTrabajoAvance().Filter(f)
            If dt.Rows.Count > 0 Then
                Dim OFDif As Filter
                Dim Res As String

                OFDif = New Filter(FilterUnionOperator.Or)
                OFDif.Add(New NumberFilterItem("AvanceRealCliente", FilterOperator.Distinct, 0))
                OFDif.Add(New NumberFilterItem("AvanceRealProduccion", FilterOperator.Distinct, 0))
                Res = OFDif.Compose(New AdoFilterComposer)

                Dim AvancePrevistoAcumulado As Double = SumaCompute(dt, "SUM(AvancePrevisto) ", Res)
                Dim AvanceRealClienteAcumulado As Double = 0
                Dim AvanceRealProduccionAcumulado As Double = 0
                If data.CalcularRespecto = dataRehacerPeriodos.enumCalcularDiferencia.PorCliente Then
                    AvanceRealClienteAcumulado = SumaCompute(dt, "SUM(AvanceRealCliente) ", Res)
                Else
                    AvanceRealProduccionAcumulado = SumaCompute(dt, "SUM(AvanceRealProduccion) ", Res)
                End If

                f.Add(New NumberFilterItem("Periodo", FilterOperator.GreaterThan, data.UltimoPeriodoCerrado))
                ' This equals the number of rows selected below only when the periods are numbered
                ' 1 up to the row count. Example: 6 periods with the last closed being 2 give 4
                ' periods, so a gap of 70 adds 17.5 to each.
                Dim nPeriodosParaRepartir As Integer = dt.Rows.Count - data.UltimoPeriodoCerrado
                ' The share is not rounded, so a per-period amount such as 23.333... is stored as
                ' it is.
                Dim DifAvancePrevistoYReal As Double = (AvancePrevistoAcumulado - AvanceRealClienteAcumulado - AvanceRealProduccionAcumulado) / nPeriodosParaRepartir
                Res = f.Compose(New AdoFilterComposer)
                Dim dr() As DataRow = dt.Select(Res)
                For Each fila As DataRow In dr
                    If Not fila("PeriodoRecalculado") Then
                        fila("AvancePrevisto") = fila("AvancePrevisto") + DifAvancePrevistoYReal
                        fila("PeriodoRecalculado") = True
                    End If
                Next
                BusinessHelper.UpdateTable(dt)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends one period after the last, holding the whole gap as planned progress. The new period
    ''' has the same length and period type as the existing ones.
    ''' </summary>
    <Task()> Public Shared Sub RepartirDiferenciasEnNuevoPeriodo(ByVal data As dataRehacerPeriodos, ByVal services As ServiceProvider)
        If data.IDTrabajo > 0 Then
            Dim dt As DataTable
            Dim f As New Filter

            f.Add(New NumberFilterItem("IDTrabajo", data.IDTrabajo))
            ' Loading in Periodo order lets the last row stand for the latest period.
            dt = New ObraTrabajoAvance().Filter(f, "Periodo")
            If dt.Rows.Count > 0 Then
                Dim OFDif As Filter
                Dim Res As String

                OFDif = New Filter(FilterUnionOperator.Or)
                OFDif.Add(New NumberFilterItem("AvanceRealCliente", FilterOperator.Distinct, 0))
                OFDif.Add(New NumberFilterItem("AvanceRealProduccion", FilterOperator.Distinct, 0))
                Res = OFDif.Compose(New AdoFilterComposer)

                Dim AvancePrevistoAcumulado As Double = SumaCompute(dt, "SUM(AvancePrevisto) ", Res)
                Dim AvanceRealClienteAcumulado As Double = 0
                Dim AvanceRealProduccionAcumulado As Double = 0
                If data.CalcularRespecto = dataRehacerPeriodos.enumCalcularDiferencia.PorCliente Then
                    AvanceRealClienteAcumulado = SumaCompute(dt, "SUM(AvanceRealCliente) ", Res)
                Else
                    AvanceRealProduccionAcumulado = SumaCompute(dt, "SUM(AvanceRealProduccion) ", Res)
                End If

                Dim dr As DataRow = dt.NewRow
                dr("IDAvance") = AdminData.GetAutoNumeric
                dr("IDTrabajo") = data.IDTrabajo
                ' The period type is taken from the first row; the periods are assumed to share
                ' one type.
                dr("TipoPeriodo") = dt.Rows(0)("TipoPeriodo")
                ' The rows come in period order: the last one is the latest period.
                dr("Periodo") = dt.Rows.Count + 1
                dr("FechaInicio") = CDate(dt.Rows(dt.Rows.Count - 1)("FechaFin")).AddDays(1)
                ' Example: a last period from the 1st to the 7th gives 6 days, so the new period
                ' runs from the 8th to the 14th.
                Dim nDias As Integer = DateDiff(DateInterval.Day, CDate(dt.Rows(dt.Rows.Count - 1)("FechaInicio")), CDate(dt.Rows(dt.Rows.Count - 1)("FechaFin")))
                dr("FechaFin") = CDate(dr("FechaInicio")).AddDays(nDias)
                dr("AvancePrevisto") = AvancePrevistoAcumulado - AvanceRealClienteAcumulado - AvanceRealProduccionAcumulado
                dr("PorcentajePrevisto") = 0
                dr("AvanceAutomatico") = True
                ' Marked as recalculated, so IncrementarPeriodo and RepartirDiferenciasEnPeriodos
                ' will not add another gap to it.
                dr("PeriodoRecalculado") = True
                ' Rows.Add with an object array adds a new row built from these values. The real,
                ' closed and client/production columns not set above stay at their column
                ' defaults.
                dt.Rows.Add(dr.ItemArray)
                BusinessHelper.UpdateTable(dt)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Evaluates an aggregate expression over the rows that match the filter string.
    ''' </summary>
    Private Shared Function SumaCompute(ByVal dt As DataTable, ByVal Expresion As String, ByVal Res As String) As Double
        Dim Suma As Object = dt.Compute(Expresion, Res)
        ' Compute gives DBNull when no row matches; 0 is returned instead, so a work item with no
        ' real progress yet gets a gap of 0.
        If IsDBNull(Suma) Then Return 0
        Return CDbl(Suma)
    End Function

#End Region

End Class
