' Schedules production operations forward over each centre's working calendar and builds a daily
' forecast of load against capacity for the current user. fCarga turns quantities and unit times
' into setup and run loads in seconds, which fAplicarRtoCargaInterna can scale.
' CalcFechaFinDesdeInicio spends those seconds across the periods of a CacheCalendarioCentro to
' get start, end and next-start times. PlanOperaciones and PlanOperacionesDesdePrev chain
' operations so that each one starts at the previous one's next-start time.
' PlanificarCapacidadInfinita reuses the calendar caches filled by PlanOperacionesDesdePrev, lays
' each centre's working time into day buckets with LlenarCalendario, adds planned and real loads
' with Acumular, and replaces the user's rows in tbPrevisionCentro.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Financiero

Public Class Programador

    ''' <summary>
    ''' Load of one operation in seconds of work: setup, the run part that must finish before the
    ''' next operation may start, and the overlapped run part LngCargaEjec2, which
    ''' CalcFechaFinDesdeInicio schedules after that point.
    ''' </summary>
    Public Class UdtCarga
        Public LngCargaPrep As Long
        Public LngCargaEjec1 As Long
        Public LngCargaEjec2 As Long
    End Class

    ''' <summary>
    ''' Scheduling result: DtmFechaI is the first working moment used, DtmFechaF is when all load is
    ''' spent, and DtmFechaS is when the following operation may start, which is earlier than
    ''' DtmFechaF when part of the run overlaps.
    ''' </summary>
    Public Class UdtFechaOp
        Public DtmFechaI As Date
        Public DtmFechaF As Date
        Public DtmFechaS As Date
    End Class

    ''' <summary>
    ''' One working slice of a calendar period that falls in a day bucket, with full date and time
    ''' at both ends.
    ''' </summary>
    Public Class UdtPeriodo
        Public DtmFechaHoraI As Date 'hora y fecha
        Public DtmFechaHoraF As Date 'hora y fecha
        Public DblFactor As Double
    End Class

    ''' <summary>
    ''' Totals for one day of the range, in hours: capacity, real and planned load, and the same
    ''' loads weighted by FactorHombre (ModR, ModP).
    ''' </summary>
    Public Class UdtDia
        Public DblCargaR As Double
        Public DblCargaP As Double
        Public DblModR As Double
        Public DblModP As Double
        Public DblCapacidad As Double
        Public IDxIntervalos As Integer
        ''' <summary>
        ''' Holds IDxIntervalos slices at indexes 1 and up; index 0 is never filled.
        ''' </summary>
        <VBFixedArray(5)> Public AIntervalos() As UdtPeriodo

        ''' <summary>
        ''' Allocates indexes 0 to 5; LlenarCalendario does not call it and grows the array with
        ''' ReDim Preserve as slices arrive.
        ''' </summary>
        Public Sub Initialize()
            ReDim AIntervalos(5)
        End Sub
    End Class

    Public Class UdtCalCentro
        Public StrIDCentro As String
        ''' <summary>
        ''' One entry per date from the range start, index 0 being the first date.
        ''' </summary>
        Public Dias() As UdtDia
    End Class

    Public Class DataCarga
        Public QFabricar As Double
        Public QBuena As Double
        Public TiempoEjecUnit As Double
        Public UdTiempoEjec As Integer
        Public Ciclo As Boolean
        Public LoteCiclo As Double
        Public TiempoCiclo As Double
        Public UDTiempoCiclo As Integer
        Public TiempoPrep As Double
        ''' <summary>
        ''' Held as Double although it is a unit code; fCarga converts it back with CInt.
        ''' </summary>
        Public UdTiempoPrep As Double
        ''' <summary>
        ''' Overlap percentage of QFabricar; fCarga overwrites it with the resulting fraction of the
        ''' remaining quantity, so the object holds a different value after the call.
        ''' </summary>
        Public SolapePor As Double
    End Class
    Public Class DataConvertASegundos
        Public DblTime As Double
        Public LngUDMedida As enumstdUdTiempo
    End Class
    Public Class DataLlenarCalendario
        Public oCacheCalCntr As CacheCalendarioCentro
        Public DtmFirstDate As Date
        Public DtmLastDate As Date
    End Class
    Public Class DataAcumular
        Public UdtCal As UdtCalCentro
        Public DtmFechaHoraI As Date
        Public DtmFechaHoraF As Date
        Public DtmBase As Date
        ''' <summary>
        ''' Last day index Acumular may touch; it is passed the range's day count so it matches the
        ''' upper bound of Dias.
        ''' </summary>
        Public IntUIDx As Integer
        Public BlnReal As Boolean
        ''' <summary>
        ''' Multiplier applied to each hour of load to get the ModR or ModP figure.
        ''' </summary>
        Public DblFactorH As Double
    End Class
    Public Class DataPlanOperaciones
        Public DtOPs As DataTable
        Public DtmFechaIni As Date
    End Class
    Public Class DataCalcFechaFinDesdeInicio
        Public DtmFechaInicio As Date
        Public UdtCarga As UdtCarga
        Public CalCentro As CacheCalendarioCentro
    End Class
    Public Class DataFSumarPeriodo
        Public DtmFecha As Date
        Public DblPeriodo As Double
        Public LngTipoPeriodo As enumstdUdTiempo
    End Class
    Public Class DatafAplicarRtoCargaInterna
        Public UdtCargaOrigen As UdtCarga
        Public dblRendimiento As Double
    End Class
    Public Class DatafAplicarRtoCargaExterna
        Public PlazoOrigen As Double
        Public dblRendimiento As Double
    End Class

    ''' <summary>
    ''' Unit conversions for ConvertASegundos and FSumarPeriodo: integer division gives 86400 \ 1440
    ''' = 60 seconds per minute and 86400 \ 24 = 3600 per hour.
    ''' </summary>
    Private Const clngSegundosDia As Integer = 86400
    Private Const clngMinutosDia As Integer = 1440
    Private Const clngHorasDia As Integer = 24
    Private Const clngMaxIntervalsPerDay As Integer = 5

    ''' <summary>
    ''' Rebuilds tbPrevisionCentro for the current user. It schedules forecast operations, finds a
    ''' Monday-aligned 500-day range covering every planned and real start, then compares each
    ''' centre's daily calendar capacity with its planned and real loads. The data argument is not
    ''' read.
    ''' </summary>
    <Task()> Public Shared Sub PlanificarCapacidadInfinita(ByVal data As Object, ByVal services As ServiceProvider)
        Dim dtCentros As DataTable
        Dim dtmFirst As Date
        Dim dtmIniRango As Date = Date.MaxValue
        Dim dtmFinRango As Date
        Dim dtPrev As DataTable
        Dim dtReal As DataTable

        Dim htCalendarios As New Hashtable()
        Dim dr As DataRow
        Dim strIDCentro As String
        Dim fechaOp As Date
        Dim drOpsP() As DataRow
        Dim drOpsR() As DataRow
        Dim rgxCentro As DataLlenarCalendario
        Dim dt As DataTable
        Dim oCacheCalCntr As CacheCalendarioCentro
        Dim udt As UdtCalCentro
        Dim oData As DataAcumular
        Dim drOp As DataRow
        Dim oDataR As DataAcumular
        Dim drOpR As DataRow
        Dim dr1 As DataRow
        Dim Date1 As DayOfWeek
        Dim NewRow As DataRow
        Dim y As Integer
        Dim FirstDay As Integer

        dtCentros = New Negocio.Centro().Filter(New Filter, Nothing, Nothing)

        ' Runs first because it dates the forecast operations and fills htCalendarios with the
        ' calendar caches that the per-centre loop below reuses.
        dtPrev = ProcessServer.ExecuteTask(Of Hashtable, DataTable)(AddressOf PlanOperacionesDesdePrev, htCalendarios, services)

        ' The earliest start among planned and real operations fixes the range start; rows with a
        ' null start are ignored.
        For Each dr In dtPrev.Rows
            If Not dr.IsNull("FechaInicio") Then
                If dtmIniRango > dr("FechaInicio") Then
                    dtmIniRango = CType(dr("FechaInicio"), Date)
                End If
            End If

        Next

        ' Real loads come from a separate view and widen the range the same way.
        dtReal = New DataEngine().Filter("vNegPlanifCargaRealCentro", New Filter, Nothing, Nothing, False, False)

        For Each dr In dtReal.Rows
            If Not dr.IsNull("FechaInicio") Then
                If dtmIniRango > dr("FechaInicio") Then
                    dtmIniRango = CType(dr("FechaInicio"), Date)
                End If
            End If
        Next

        ' With no operation planned or reported the range starts today.
        If dtmIniRango = Date.MaxValue Then dtmIniRango = Date.Today
        ' Drops the time of day, so day indexes count whole days from midnight.
        dtmIniRango = New Date(dtmIniRango.Year, dtmIniRango.Month, dtmIniRango.Day)

        ' Moves back to the Monday of the same week, with Sunday as the week's last day: a Sunday
        ' goes back six days, a Wednesday two, and a Monday stays.
        Select Case dtmIniRango.DayOfWeek
            Case DayOfWeek.Sunday ' el domingo
                dtmIniRango = dtmIniRango.AddDays(-6)
            Case DayOfWeek.Monday ' el lunes
            Case DayOfWeek.Tuesday ' el martes
                dtmIniRango = dtmIniRango.AddDays(-1)
            Case DayOfWeek.Wednesday 'el miércoles
                dtmIniRango = dtmIniRango.AddDays(-2)
            Case DayOfWeek.Thursday 'el jueves
                dtmIniRango = dtmIniRango.AddDays(-3)
            Case DayOfWeek.Friday 'el viernes
                dtmIniRango = dtmIniRango.AddDays(-4)
            Case DayOfWeek.Saturday 'el sábado
                dtmIniRango = dtmIniRango.AddDays(-5)
        End Select

        ' The range ends 500 days after that Monday, so Dias gets 501 entries, indexes 0 to 500.
        dtmFinRango = dtmIniRango.AddDays(500)

        Dim filtro As New Filter
        filtro.Add(New GuidFilterItem("IDUsuario", AdminData.GetSessionInfo().UserID))
        ' Clears only this user's earlier forecast before new rows are written per centre.
        AdminData.Execute("DELETE FROM tbPrevisionCentro WHERE " & AdminData.ComposeFilter(filtro), ExecuteCommand.Defaulted, False)

        dtmFirst = dtmIniRango

        ' FirstDay equals the range's day count (500) and is passed to Acumular as the last valid
        ' day index.
        FirstDay = DateDiff(DateInterval.Day, dtmFirst, dtmFinRango)

        For Each dr1 In dtCentros.Rows
            strIDCentro = CStr(dr1("IDCentro"))

            ' Centres with neither planned nor real operations get no calendar and no forecast
            ' rows.
            drOpsP = dtPrev.Select("IDCentro ='" & strIDCentro & "'")
            drOpsR = dtReal.Select("IDCentro ='" & strIDCentro & "'")

            If Not (drOpsP.Length <= 0 AndAlso _
                    drOpsR.Length <= 0) Then
                ' Reuses a cache created while dating the forecast, or creates one keyed by the
                ' centre id.
                oCacheCalCntr = CType(htCalendarios(strIDCentro), CacheCalendarioCentro)
                If oCacheCalCntr Is Nothing Then
                    oCacheCalCntr = New CacheCalendarioCentro(strIDCentro)
                    htCalendarios.Add(dr1("IDCentro"), oCacheCalCntr)
                End If
                ' Loads the centre's calendar periods for the whole range before LlenarCalendario
                ' reads them.
                oCacheCalCntr.RellenarIntervalo(dtmIniRango, dtmFinRango)

                rgxCentro = New DataLlenarCalendario()
                rgxCentro.oCacheCalCntr = oCacheCalCntr
                rgxCentro.DtmFirstDate = dtmIniRango
                rgxCentro.DtmLastDate = dtmFinRango

                udt = ProcessServer.ExecuteTask(Of DataLlenarCalendario, UdtCalCentro)(AddressOf LlenarCalendario, rgxCentro, services)

                ' Planned loads go into CargaP and ModP. A missing start or end becomes
                ' Date.MinValue, so a missing end places the operation before the range and
                ' Acumular adds nothing for it.
                For Each drOp In drOpsP
                    oData = New DataAcumular()
                    oData.UdtCal = udt
                    oData.DtmFechaHoraI = CType(Nz(drOp("FechaInicio"), Date.MinValue), Date)
                    oData.DtmFechaHoraF = CType(Nz(drOp("FechaFin"), Date.MinValue), Date)
                    oData.DtmBase = dtmFirst
                    oData.IntUIDx = FirstDay
                    oData.BlnReal = False
                    oData.DblFactorH = CDbl(drOp("FactorHombre"))
                    ProcessServer.ExecuteTask(Of DataAcumular)(AddressOf Acumular, oData, services)
                Next

                ' Reported operations go into CargaR and ModR the same way.
                For Each drOpR In drOpsR
                    oDataR = New DataAcumular()
                    oDataR.UdtCal = udt
                    oDataR.DtmFechaHoraI = CType(Nz(drOpR("FechaInicio"), Date.MinValue), Date)
                    oDataR.DtmFechaHoraF = CType(Nz(drOpR("FechaFin"), Date.MinValue), Date)
                    oDataR.DtmBase = dtmFirst
                    oDataR.IntUIDx = FirstDay
                    oDataR.BlnReal = True
                    oDataR.DblFactorH = CDbl(drOpR("FactorHombre"))
                    ProcessServer.ExecuteTask(Of DataAcumular)(AddressOf Acumular, oDataR, services)
                Next

                'no borrar esta previsión aquí
                dt = New DataEngine().Filter("tbPrevisionCentro", New NoRowsFilterItem, Nothing, Nothing, False, False)
                dt.TableName = "PrevisionCentro"

                ' Only days with capacity or some load become rows.
                For y = 0 To DateDiff(DateInterval.Day, dtmIniRango, dtmFinRango)
                    If Not udt.Dias(y) Is Nothing AndAlso _
                            (udt.Dias(y).DblCapacidad > 0 OrElse _
                            udt.Dias(y).DblCargaR > 0 OrElse _
                            udt.Dias(y).DblCargaP > 0) Then
                        fechaOp = dtmIniRango.AddDays(y)

                        NewRow = dt.NewRow
                        NewRow("IdPrevCentro") = AdminData.GetAutoNumeric
                        NewRow("IDUsuario") = AdminData.GetSessionInfo().UserID
                        NewRow("IDCentro") = strIDCentro
                        NewRow("Fecha") = fechaOp
                        ' Mes and Semana are year-prefixed numbers: month 3 gives Year*100+3.
                        ' Semana counts weeks starting on Monday, with week 1 being the week that
                        ' contains 1 January.
                        NewRow("Mes") = fechaOp.Year * 100 + fechaOp.Month
                        NewRow("Semana") = fechaOp.Year * 100 + DatePart(DateInterval.WeekOfYear, fechaOp, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1)
                        NewRow("Capacidad") = udt.Dias(y).DblCapacidad
                        NewRow("CargaR") = udt.Dias(y).DblCargaR
                        NewRow("CargaP") = udt.Dias(y).DblCargaP
                        NewRow("ModR") = udt.Dias(y).DblModR
                        NewRow("ModP") = udt.Dias(y).DblModP
                        dt.Rows.Add(NewRow)
                    End If
                Next

                ' Saved once per centre, after all its days have been added.
                BusinessHelper.UpdateTable(dt)

            End If
        Next
    End Sub

    ''' <summary>
    ''' Dates the current user's forecast operations, grouped by IDAjuste and ordered by Secuencia,
    ''' and writes FechaInicio and FechaFin into the returned rows. Calendar caches it creates stay
    ''' in htCalendarios for the caller.
    ''' </summary>
    <Task()> Public Shared Function PlanOperacionesDesdePrev(ByVal htCalendarios As Hashtable, ByVal services As ServiceProvider) As DataTable
        Dim DtmFechaOp As Date
        Dim dt As DataTable
        Dim dr As DataRow
        Dim lngIDAjuste As Integer

        dt = New DataEngine().Filter("vNegPlanifCargaPrevCentro", New GuidFilterItem("IDUsuario", AdminData.GetSessionInfo().UserID), Nothing, "IDAjuste,Secuencia", False, False)

        'Recorrer resultado e ir pasando por la rutina de prog.
        For Each dr In dt.Rows
            ' Each new IDAjuste restarts the chain at that group's first FechaInicio, or at today
            ' when it is null; lngIDAjuste starts at 0.
            If lngIDAjuste <> dr("IDAjuste") Then
                lngIDAjuste = CInt(dr("IDAjuste"))
                DtmFechaOp = CDate(IIf(IsDBNull(dr("FechaInicio")), Today.Date, dr("FechaInicio")))
            End If

            If dr("TipoOperacion") = enumtrTipoOperacion.trOperacion Then
                'CargaInterna
                Dim oDataCarga As New DataCarga
                Dim udtCargaInt As UdtCarga
                Dim oFechaOp As UdtFechaOp
                Dim dFCalCentro As CacheCalendarioCentro

                ' The outstanding quantity Diferencia is the whole quantity to make and QBuena is
                ' 0, so fCarga adds the setup time whenever any quantity is left.
                oDataCarga.QFabricar = CDbl(dr("Diferencia"))
                oDataCarga.QBuena = 0
                oDataCarga.TiempoEjecUnit = CDbl(dr("TiempoEjecUnit"))
                oDataCarga.UdTiempoEjec = CInt(dr("UdTiempoEjec"))
                oDataCarga.Ciclo = CBool(dr("Ciclo"))
                oDataCarga.LoteCiclo = CDbl(dr("LoteCiclo"))
                oDataCarga.TiempoCiclo = CDbl(dr("TiempoCiclo"))
                oDataCarga.UDTiempoCiclo = CInt(dr("UDTiempoCiclo"))
                oDataCarga.TiempoPrep = CDbl(dr("TiempoPrep"))
                oDataCarga.UdTiempoPrep = CDbl(dr("UDTiempoPrep"))
                oDataCarga.SolapePor = CDbl(dr("SolapePor"))

                'Carga original
                udtCargaInt = ProcessServer.ExecuteTask(Of DataCarga, UdtCarga)(AddressOf fCarga, oDataCarga, services)

                ' A performance other than 100 scales every load part by 100/Rendimiento.
                If dr("Rendimiento") <> 100 Then
                    Dim dataAplicarRtoInt As New DatafAplicarRtoCargaInterna()
                    dataAplicarRtoInt.UdtCargaOrigen = udtCargaInt
                    dataAplicarRtoInt.dblRendimiento = CDbl(dr("Rendimiento"))

                    udtCargaInt = ProcessServer.ExecuteTask(Of DatafAplicarRtoCargaInterna, UdtCarga)(AddressOf fAplicarRtoCargaInterna, dataAplicarRtoInt, services)
                End If

                ' One cache per centre is shared by all operations here and later by
                ' PlanificarCapacidadInfinita.
                dFCalCentro = CType(htCalendarios(dr("IDCentro")), CacheCalendarioCentro)
                If dFCalCentro Is Nothing Then
                    dFCalCentro = New CacheCalendarioCentro(CStr(dr("IDCentro")))
                    htCalendarios.Add(dr("IDCentro"), dFCalCentro)
                End If

                Dim oDataCalcFecha As New DataCalcFechaFinDesdeInicio()
                oDataCalcFecha.DtmFechaInicio = DtmFechaOp
                oDataCalcFecha.UdtCarga = udtCargaInt
                oDataCalcFecha.CalCentro = dFCalCentro
                oFechaOp = ProcessServer.ExecuteTask(Of DataCalcFechaFinDesdeInicio, UdtFechaOp)(AddressOf CalcFechaFinDesdeInicio, oDataCalcFecha, services)

                dr("FechaInicio") = oFechaOp.DtmFechaI
                dr("FechaFin") = oFechaOp.DtmFechaF
                ' The next operation starts at DtmFechaS, so an overlapped run part lets it begin
                ' before this one's FechaFin.
                DtmFechaOp = oFechaOp.DtmFechaS
            Else
                'CargaExterna
                dr("FechaInicio") = DtmFechaOp

                ' External lead time PlazoSub is scaled by 100/Rendimiento and added in its own
                ' unit, with no calendar; the end becomes the next start.
                Dim dataAplicarRtoExt As New DatafAplicarRtoCargaExterna()
                dataAplicarRtoExt.PlazoOrigen = CDbl(dr("PlazoSub"))
                dataAplicarRtoExt.dblRendimiento = CDbl(dr("Rendimiento"))

                Dim oDataSumar As New DataFSumarPeriodo()
                oDataSumar.DtmFecha = DtmFechaOp
                oDataSumar.DblPeriodo = ProcessServer.ExecuteTask(Of DatafAplicarRtoCargaExterna, Double)(AddressOf fAplicarRtoCargaExterna, dataAplicarRtoExt, services)
                oDataSumar.LngTipoPeriodo = CInt(dr("UDTiempoPlazo"))

                DtmFechaOp = ProcessServer.ExecuteTask(Of DataFSumarPeriodo, DateTime)(AddressOf FSumarPeriodo, oDataSumar, services)
                dr("FechaFin") = DtmFechaOp
            End If
        Next

        Return dt
    End Function

    ''' <summary>
    ''' Computes load in seconds for the quantity still to make (QFabricar minus QBuena); when
    ''' nothing is left, every part is zero, setup included.
    ''' </summary>
    <Task()> Public Shared Function fCarga(ByVal data As DataCarga, ByVal services As ServiceProvider) As UdtCarga
        Dim Value As Double
        Dim oCarga As New UdtCarga

        Value = data.QFabricar - data.QBuena
        If Value > 0 Then
            If data.Ciclo Then
                Dim LngQVeces As Integer

                ' The cycle count is the rounded quantity divided by the lot size, plus one when a
                ' partial lot remains: 250 with lots of 100 gives 2 + 1 = 3 cycles. A lot size of
                ' 0 or less counts as one cycle.
                If (data.LoteCiclo > 0) Then
                    LngQVeces = CInt(CLng(Math.Round(Value)) \ CLng(Math.Round(data.LoteCiclo)))
                    If Value Mod data.LoteCiclo <> 0 Then LngQVeces += 1
                Else
                    LngQVeces = 1
                End If

                Dim oConvCiclo As New DataConvertASegundos
                oConvCiclo.DblTime = LngQVeces * data.TiempoCiclo
                oConvCiclo.LngUDMedida = CType(data.UDTiempoCiclo, enumstdUdTiempo)
                oCarga.LngCargaEjec1 = CLng(ProcessServer.ExecuteTask(Of DataConvertASegundos, Double)(AddressOf ConvertASegundos, oConvCiclo, services))

            Else
                Dim oConvEjec As New DataConvertASegundos
                ' Without cycles the run time is per unit: 40 units at 0.5 minutes each is 20
                ' minutes, which converts to 1200 seconds.
                oConvEjec.DblTime = Value * data.TiempoEjecUnit
                oConvEjec.LngUDMedida = CType(data.UdTiempoEjec, enumstdUdTiempo)
                oCarga.LngCargaEjec1 = CLng(ProcessServer.ExecuteTask(Of DataConvertASegundos, Double)(AddressOf ConvertASegundos, oConvEjec, services))

            End If

            ' Overlap is a percentage of the full quantity, turned into a fraction of the
            ' remaining quantity and capped at 1. With QFabricar 100, QBuena 50 and SolapePor 20,
            ' the fraction is 20/50 = 0.4, so 1440 of 3600 run seconds move to LngCargaEjec2 and
            ' 2160 stay in LngCargaEjec1.
            If data.SolapePor > 0 Then
                Dim dbldif As Double = (data.QFabricar * data.SolapePor / 100)

                data.SolapePor = dbldif / Value

                If data.SolapePor > 1 Then
                    data.SolapePor = 1
                End If

                oCarga.LngCargaEjec2 = CLng(oCarga.LngCargaEjec1 * data.SolapePor)
                oCarga.LngCargaEjec1 -= oCarga.LngCargaEjec2
            End If

            ' Setup is counted only while no good quantity has been reported.
            If data.QBuena = 0 Then
                Dim oConvPrep As New DataConvertASegundos
                With oConvPrep
                    .DblTime = data.TiempoPrep
                    .LngUDMedida = CInt(data.UdTiempoPrep)
                End With
                oCarga.LngCargaPrep = CLng(ProcessServer.ExecuteTask(Of DataConvertASegundos, Double)(AddressOf ConvertASegundos, oConvPrep, services))
            End If
        End If

        Return oCarga
    End Function

    ''' <summary>
    ''' Converts minutes, hours or days to seconds. Any other unit leaves the function without a
    ''' Return, so it yields 0.
    ''' </summary>
    <Task()> Public Shared Function ConvertASegundos(ByVal data As DataConvertASegundos, ByVal services As ServiceProvider) As Double
        Select Case data.LngUDMedida
            Case enumstdUdTiempo.odTMS
                Return data.DblTime
            Case enumstdUdTiempo.odTMI
                Return data.DblTime * (clngSegundosDia \ clngMinutosDia)
            Case enumstdUdTiempo.odTMH
                Return data.DblTime * (clngSegundosDia \ clngHorasDia)
            Case enumstdUdTiempo.odTMD
                Return data.DblTime * clngSegundosDia
        End Select
    End Function

    ''' <summary>
    ''' Builds day buckets for the range from the centre's calendar periods. Each bucket gets its
    ''' capacity in hours and the working slices that Acumular later overlaps with operations.
    ''' </summary>
    <Task()> Public Shared Function LlenarCalendario(ByVal data As DataLlenarCalendario, ByVal services As ServiceProvider) As UdtCalCentro
        Dim oDate1 As Date
        Dim oDate2 As Date
        Dim oCnt1 As Integer
        Dim oCnt2 As Integer
        Dim oCnt3 As Integer
        Dim oPeriodo As Periodo
        Dim dataOut As New UdtCalCentro

        oDate1 = data.DtmFirstDate
        oCnt1 = CInt(DateDiff(DateInterval.Day, oDate1, data.DtmLastDate))

        dataOut.StrIDCentro = data.oCacheCalCntr.IDCentro
        ' Dias gets one entry per date from first to last inclusive, each a new UdtDia with zero
        ' totals.
        ReDim Preserve dataOut.Dias(oCnt1)

        For oCnt2 = 0 To oCnt1
            dataOut.Dias(oCnt2) = New UdtDia()
        Next


        ' Periods that start before the range are clipped to its first date.
        For Each oPeriodo In data.oCacheCalCntr.Seleccionar(data.DtmFirstDate, data.DtmLastDate)
            oDate1 = oPeriodo.FechaInicio
            If oDate1 < data.DtmFirstDate Then oDate1 = data.DtmFirstDate

            ' Each pass takes a slice of at most 24 hours from the current point, capped at the
            ' period end, and credits it to day index oCnt3 in hours rounded to two decimals. A
            ' period from 08:00 to 16:00 gives one 8-hour slice. A period ending after midnight is
            ' credited in full to its start day, and the next index gets a zero-length slice.
            For oCnt3 = oDate1.Subtract(data.DtmFirstDate).Days To oPeriodo.FechaFin.Subtract(data.DtmFirstDate).Days
                Dim oIntervalo As New UdtPeriodo
                oDate2 = oDate1.AddDays(1)
                If oDate2 > oPeriodo.FechaFin Then oDate2 = oPeriodo.FechaFin
                With dataOut
                    .Dias(oCnt3).DblCapacidad += xRound(DateDiff(DateInterval.Minute, oDate1, oDate2) / 60, 2)

                    oIntervalo.DtmFechaHoraI = oDate1
                    oIntervalo.DtmFechaHoraF = oDate2

                    ' The counter is raised before the ReDim, so slices occupy indexes 1 to
                    ' IDxIntervalos, the range Acumular loops over.
                    .Dias(oCnt3).IDxIntervalos += 1
                    ReDim Preserve .Dias(oCnt3).AIntervalos(.Dias(oCnt3).IDxIntervalos)
                    .Dias(oCnt3).AIntervalos(.Dias(oCnt3).IDxIntervalos) = oIntervalo
                End With
                oDate1 = oDate2
                ' Stops at the last day index, so a period running past the range end cannot index
                ' beyond Dias.
                If oCnt3 >= oCnt1 Then Exit For
            Next
        Next

        Return dataOut
    End Function

    ''' <summary>
    ''' Adds one operation's time span to the day buckets of UdtCal, counting only the parts that
    ''' fall inside working slices. It moves data.DtmFechaHoraI forward as it goes.
    ''' </summary>
    <Task()> Public Shared Sub Acumular(ByVal data As DataAcumular, ByVal services As ServiceProvider)
        Dim oDbl1 As Double
        Dim oDate1 As Date
        Dim oDate2 As Date
        Dim oDate3 As Date
        Dim oCnt1 As Integer
        Dim oPer1 As New UdtPeriodo
        Dim oCnt2 As Integer
        Dim oCnt3 As Integer
        Dim oCnt4 As Integer
        Dim oCnt5 As Integer

        ' Starts before the range are clipped to the range start. An end before the range makes
        ' the end index negative, so the loop below does nothing.
        If data.DtmFechaHoraI < data.DtmBase Then data.DtmFechaHoraI = data.DtmBase

        ' Last day index, capped at IntUIDx so it stays inside Dias.
        oCnt1 = DateDiff(DateInterval.Day, data.DtmBase, data.DtmFechaHoraF)
        If oCnt1 > data.IntUIDx Then oCnt1 = data.IntUIDx

        oCnt3 = CInt(DateDiff(DateInterval.Day, data.DtmBase, data.DtmFechaHoraI))
        oCnt5 = oCnt1
        oCnt2 = oCnt3


        ' VB evaluates For bounds once, so reusing oCnt3 and oCnt5 as inner-loop bounds below does
        ' not change this loop's range.
        For oCnt2 = oCnt3 To oCnt5
            ' Each day is handled from the current start up to the next midnight or the operation
            ' end, whichever comes first.
            oDate1 = data.DtmBase.AddDays(oCnt2 + 1)
            If oDate1 > data.DtmFechaHoraF Then oDate1 = data.DtmFechaHoraF

            oCnt3 = 1
            oCnt5 = data.UdtCal.Dias(oCnt2).IDxIntervalos
            For oCnt4 = oCnt3 To oCnt5

                oPer1 = data.UdtCal.Dias(oCnt2).AIntervalos(oCnt4)
                ' Overlap of the day part with each working slice, in hours rounded to two
                ' decimals. An operation from 10:00 to 14:00 against slices 08:00–12:00 and
                ' 13:00–17:00 adds 2 + 1 = 3 hours, and with FactorHombre 2 it adds 6 to the Mod
                ' total.
                If data.DtmFechaHoraI <= oPer1.DtmFechaHoraF And oDate1 >= oPer1.DtmFechaHoraI Then
                    'meter toda la carga del rato resultante(entre oPer1 y data), sin incluir solapamiento
                    If data.DtmFechaHoraI < oPer1.DtmFechaHoraI Then oDate2 = oPer1.DtmFechaHoraI Else oDate2 = data.DtmFechaHoraI
                    If oDate1 > oPer1.DtmFechaHoraF Then oDate3 = oPer1.DtmFechaHoraF Else oDate3 = oDate1

                    oDbl1 = Math.Round(DateDiff(DateInterval.Second, oDate2, oDate3) / 3600, 2)

                    If data.BlnReal Then
                        data.UdtCal.Dias(oCnt2).DblCargaR += oDbl1
                        data.UdtCal.Dias(oCnt2).DblModR += oDbl1 * data.DblFactorH
                    Else
                        data.UdtCal.Dias(oCnt2).DblCargaP += oDbl1
                        data.UdtCal.Dias(oCnt2).DblModP += oDbl1 * data.DblFactorH
                    End If
                End If

            Next oCnt4

            ' The next day starts where this one was cut.
            data.DtmFechaHoraI = oDate1
        Next oCnt2

    End Sub

    ''' <summary>
    ''' Dates the rows of DtOPs in Secuencia order starting at DtmFechaIni, writing FechaInicio and
    ''' FechaFin into each row. It returns the first row's start and the last row's end. Rows marked
    ''' Desglosado are skipped.
    ''' </summary>
    <Task()> Public Shared Function PlanOperaciones(ByVal data As DataPlanOperaciones, ByVal services As ServiceProvider) As FechasProgramacion
        Dim FechaProg As New FechasProgramacion

        Dim IDOrdenRuta As Integer
        Dim FechaIniPadre As Date
        Dim FechaFinHijos As Date

        Dim oCarga As New UdtCarga

        Dim oFechaOp As New UdtFechaOp

        'Calendarios que vamos cargando para una OF
        Dim htCalendarios As Hashtable

        Dim dr As DataRow
        Dim drView As DataRowView

        If Not data.DtOPs Is Nothing AndAlso _
                data.DtOPs.Rows.Count > 0 Then

            ' Sorting the default view sets the order of both the loop and the first and last rows
            ' read for the result.
            data.DtOPs.DefaultView.Sort = "Secuencia"
            htCalendarios = New Hashtable()

            For Each drView In data.DtOPs.DefaultView
                dr = drView.Row
                If Not Nz(dr("Desglosado"), False) Then
                    ' Rows with IDOrdenRutaPadre branch from a shared start: the first such row
                    ' records the current date as FechaIniPadre, and each later row with the same
                    ' parent restarts from it.
                    If IDOrdenRuta = 0 AndAlso _
                            Not IsDBNull(dr("IDOrdenRutaPadre")) Then
                        FechaIniPadre = data.DtmFechaIni
                        IDOrdenRuta = CInt(dr("IDOrdenRutaPadre"))
                    Else
                        If AreEquals(IDOrdenRuta, dr("IDOrdenRutaPadre")) Then

                            data.DtmFechaIni = FechaIniPadre

                        ElseIf IsDBNull(dr("IDOrdenRutaPadre")) Then

                            ' The first row without a parent after a branch resumes at
                            ' FechaFinHijos, the latest end reached inside the branch, and clears
                            ' the branch state.
                            If IDOrdenRuta <> 0 Then
                                IDOrdenRuta = 0
                                data.DtmFechaIni = FechaFinHijos
                                FechaFinHijos = Nothing
                            End If

                        End If
                    End If

                    ' Internal operations are timed against the centre calendar; no Rendimiento
                    ' adjustment is applied here.
                    If dr("TipoOperacion") = enumtrTipoOperacion.trOperacion Then
                        'CargaInterna
                        Dim udtCargaInt1 As New DataCarga
                        Dim dFCalCentro As CacheCalendarioCentro

                        With udtCargaInt1
                            .QFabricar = CDbl(dr("QFabricar"))
                            .QBuena = CDbl(dr("QBuena"))
                            .TiempoEjecUnit = CDbl(dr("TiempoEjecUnit"))
                            .UdTiempoEjec = CInt(dr("UdTiempoEjec"))
                            .Ciclo = CType(Nz(dr("Ciclo"), False), Boolean)
                            .LoteCiclo = CType(Nz(dr("LoteCiclo"), 0), Double)
                            .TiempoCiclo = CType(Nz(dr("TiempoCiclo"), 0), Double)
                            .UDTiempoCiclo = CType(Nz(dr("UDTiempoCiclo"), 0), Integer)

                            .TiempoPrep = CDbl(dr("TiempoPrep"))
                            .UdTiempoPrep = CDbl(dr("UDTiempoPrep"))
                            .SolapePor = CType(Nz(dr("SolapePor"), 0), Double)
                        End With

                        oCarga = ProcessServer.ExecuteTask(Of DataCarga, UdtCarga)(AddressOf fCarga, udtCargaInt1, services)

                        ' Calendar caches here live only for this call, one per centre.
                        dFCalCentro = CType(htCalendarios(dr("IDCentro")), CacheCalendarioCentro)
                        If dFCalCentro Is Nothing Then
                            dFCalCentro = New CacheCalendarioCentro(CStr(dr("IDCentro")))
                            htCalendarios.Add(dr("IDCentro"), dFCalCentro)
                        End If

                        Dim oDataCalcFecha As New DataCalcFechaFinDesdeInicio()
                        With oDataCalcFecha
                            .DtmFechaInicio = data.DtmFechaIni
                            .UdtCarga = oCarga
                            .CalCentro = dFCalCentro
                        End With
                        oFechaOp = ProcessServer.ExecuteTask(Of DataCalcFechaFinDesdeInicio, UdtFechaOp)(AddressOf CalcFechaFinDesdeInicio, oDataCalcFecha, services)
                        dr("FechaInicio") = oFechaOp.DtmFechaI
                        dr("FechaFin") = oFechaOp.DtmFechaF
                        ' The next operation starts at DtmFechaS, which may come before this row's
                        ' FechaFin when the run overlaps.
                        data.DtmFechaIni = oFechaOp.DtmFechaS
                    Else
                        'CargaExterna
                        dr("FechaInicio") = data.DtmFechaIni

                        ' External operations add PlazoSub in UdTiempoPlazo units without a
                        ' calendar; a null PlazoSub counts as 0.
                        Dim oSumarPeriodo As New DataFSumarPeriodo()
                        With oSumarPeriodo
                            .DtmFecha = data.DtmFechaIni
                            .DblPeriodo = CType(Nz(dr("PlazoSub"), 0), Double)
                            .LngTipoPeriodo = CInt(Nz(dr("UdTiempoPlazo"), 0))
                        End With
                        data.DtmFechaIni = ProcessServer.ExecuteTask(Of DataFSumarPeriodo, DateTime)(AddressOf FSumarPeriodo, oSumarPeriodo, services)
                        dr("FechaFin") = data.DtmFechaIni
                    End If

                    ' Inside a branch FechaFinHijos keeps the latest end seen: siblings ending on
                    ' day 3 and day 5 leave day 5 as the resume date.
                    If IDOrdenRuta <> 0 Then
                        If FechaFinHijos < data.DtmFechaIni Then
                            FechaFinHijos = data.DtmFechaIni
                        End If
                    End If

                End If
            Next
            ' The result spans from the first row's start to the last row's end in Secuencia
            ' order.
            FechaProg.FechaInicioProg = CDate(data.DtOPs.DefaultView(0).Row("FechaInicio"))
            FechaProg.FechaFinProg = CDate(data.DtOPs.DefaultView(data.DtOPs.DefaultView.Count - 1).Row("FechaFin"))
        End If

        Return FechaProg
    End Function

    ''' <summary>
    ''' Spends setup, run and overlap load, in seconds of work, across the centre's calendar periods
    ''' from DtmFechaInicio. A period's Factor converts wall-clock seconds into work: with Factor 2,
    ''' 7200 seconds of load take 3600 seconds of the period.
    ''' </summary>
    <Task()> Public Shared Function CalcFechaFinDesdeInicio(ByVal data As DataCalcFechaFinDesdeInicio, ByVal services As ServiceProvider) As UdtFechaOp
        Dim dFechaOP As New UdtFechaOp
        Dim blnFechaI As Boolean
        Dim blnHSegDia As Boolean
        Dim dtmFechaIOp As Date
        Dim dtmFechaSig As Date
        Dim dblFactor As Double
        Dim lngCarga1 As Long
        Dim lngCarga2 As Long
        Dim lngCargaP As Long
        Dim lngCargaTS As Long
        Dim lngSegI As Long
        Dim oPeriodo As Periodo
        Dim FactorPrep As Double
        Dim LngAux As Long

        lngCarga1 = data.UdtCarga.LngCargaEjec1
        lngCarga2 = data.UdtCarga.LngCargaEjec2
        lngCargaP = data.UdtCarga.LngCargaPrep

        blnFechaI = True

        dtmFechaIOp = data.DtmFechaInicio
        dFechaOP.DtmFechaF = dtmFechaIOp

        Do While lngCargaP + lngCarga1 + lngCarga2 > 0
            'recorre el siguiente periodo hábil en el calendario
            If lngSegI <= 0 Then
                oPeriodo = data.CalCentro.SiguientePeriodo(dtmFechaIOp)
                If oPeriodo Is Nothing Then Exit Do

                If dtmFechaIOp < oPeriodo.FechaInicio Then
                    dtmFechaIOp = oPeriodo.FechaInicio
                End If
                ' Comparing a Date with Nothing tests for Date.MinValue, so DtmFechaI is set once,
                ' at the start of the first period reached.
                If dFechaOP.DtmFechaI = Nothing Then dFechaOP.DtmFechaI = dtmFechaIOp
                lngSegI = DateDiff(DateInterval.Second, dtmFechaIOp, oPeriodo.FechaFin)

                If lngSegI < 0 Then lngSegI = 0
                ' A period with Factor 0 or less contributes no time, and the next pass moves on.
                If oPeriodo.Factor <= 0 Then
                    dblFactor = 1
                    lngSegI = 0
                Else : dblFactor = oPeriodo.Factor
                End If
            End If

            ' Setup goes first, and the calendar decides whether the factor applies to it. If
            ' setup fits in the period, the clock moves by load/factor; otherwise the whole period
            ' is spent and load minus seconds×factor carries over to the next period.
            If lngCargaP > 0 Then
                If data.CalCentro.FactorAfectaPreparacion Then
                    FactorPrep = dblFactor
                Else
                    FactorPrep = 1
                End If

                LngAux = CLng(lngCargaP / FactorPrep)

                If lngSegI > LngAux Then
                    lngCargaTS = LngAux
                    lngCargaP = 0
                Else
                    lngCargaTS = lngSegI
                    lngCargaP = CLng((lngCargaP - lngCargaTS * FactorPrep))
                End If

                lngSegI -= lngCargaTS
                dtmFechaIOp = dtmFechaIOp.AddDays(lngCargaTS / clngSegundosDia)


                ' After setup, the following operation's start is provisionally here.
                dtmFechaSig = dtmFechaIOp
            End If

            ' The run part follows the same rule: with 1800 seconds left, Factor 2 and 7200 of
            ' load, it uses the 1800 and carries 3600.
            LngAux = CLng(lngCarga1 / dblFactor)
            If lngSegI > LngAux Then
                lngCargaTS = LngAux
                lngCarga1 = 0
                ' blnHSegDia marks that the non-overlapped run finished inside this period while
                ' still on the first run part.
                If blnFechaI Then blnHSegDia = True
            Else
                lngCargaTS = lngSegI
                lngCarga1 = CLng((lngCarga1 - lngCargaTS * dblFactor))
            End If

            lngSegI -= lngCargaTS
            dtmFechaIOp = dtmFechaIOp.AddDays(lngCargaTS / clngSegundosDia)

            ' Once the first run part is done, the next operation's start is fixed here and the
            ' overlapped part moves into lngCarga1 to be spent next. DtmFechaF therefore includes
            ' it but DtmFechaS does not, and zeroing lngCarga2 keeps this from happening twice.
            If blnHSegDia Then
                dtmFechaSig = dtmFechaIOp
                blnFechaI = False
                blnHSegDia = False
                lngCarga1 = lngCarga2
                lngCarga2 = 0 'lo dejamos vacío para salir del bucle en la siguiente iteración
            End If
        Loop

        ' Any date never set falls back to the final position; zero load returns the start for all
        ' three.
        dFechaOP.DtmFechaF = dtmFechaIOp
        If dFechaOP.DtmFechaI = Nothing Then dFechaOP.DtmFechaI = dtmFechaIOp
        If dtmFechaSig = Nothing Then dtmFechaSig = dtmFechaIOp
        dFechaOP.DtmFechaS = dtmFechaSig

        Return dFechaOP
    End Function

    ''' <summary>
    ''' Adds a length in days, hours, minutes or seconds as a fraction of days, so 6 hours is 0.25
    ''' days. An unhandled unit returns the default Date value, Date.MinValue.
    ''' </summary>
    <Task()> Public Shared Function FSumarPeriodo(ByVal data As DataFSumarPeriodo, ByVal services As ServiceProvider) As Date
        Select Case data.LngTipoPeriodo
            Case enumstdUdTiempo.odTMD
                Return data.DtmFecha.AddDays(data.DblPeriodo)
            Case enumstdUdTiempo.odTMH
                Return data.DtmFecha.AddDays(data.DblPeriodo / clngHorasDia)
            Case enumstdUdTiempo.odTMI
                Return data.DtmFecha.AddDays(data.DblPeriodo / clngMinutosDia)
            Case enumstdUdTiempo.odTMS
                Return data.DtmFecha.AddDays(data.DblPeriodo / clngSegundosDia)
        End Select
    End Function

    ''' <summary>
    ''' Scales every load part by 100/Rendimiento: 80% turns 3600 seconds into 4500, and 125% turns
    ''' them into 2880. A Rendimiento of 0 yields zero load.
    ''' </summary>
    <Task()> Public Shared Function fAplicarRtoCargaInterna(ByVal data As DatafAplicarRtoCargaInterna, ByVal services As ServiceProvider) As UdtCarga

        Dim dblfactor As Double

        If data.dblRendimiento <> 0 Then
            dblfactor = 100 / data.dblRendimiento
        Else
            dblfactor = 0
        End If

        Dim oCarga As New UdtCarga

        oCarga.LngCargaEjec2 = CLng(data.UdtCargaOrigen.LngCargaEjec2 * dblfactor)
        oCarga.LngCargaEjec1 = CLng(data.UdtCargaOrigen.LngCargaEjec1 * dblfactor)
        oCarga.LngCargaPrep = CLng(data.UdtCargaOrigen.LngCargaPrep * dblfactor)

        Return oCarga

    End Function

    ''' <summary>
    ''' Applies the same scaling to an external lead time: 4 units at 50% gives 8, and a Rendimiento
    ''' of 0 gives 0.
    ''' </summary>
    <Task()> Public Shared Function fAplicarRtoCargaExterna(ByVal data As DatafAplicarRtoCargaExterna, ByVal services As ServiceProvider) As Double
        Dim dblfactor As Double

        If data.dblRendimiento <> 0 Then
            dblfactor = 100 / data.dblRendimiento
        Else
            dblfactor = 0
        End If

        Return (data.PlazoOrigen * dblfactor)
    End Function

End Class
