' Builds a preventive-maintenance work-order plan for a date range and saves it in the
' tbMntoOTGeneraPreventivo table. FPlanificacion reads each asset/plan row from the
' vMntoGeneraOTPreventivo view and finds its first planned date. Date-driven rows use TipoPeriodo
' and FechaPrimera; meter-driven rows use FechaIncremento over the counter history. It then steps
' through the range, moving dates off excluded weekdays and adding one row per date. Each row is
' linked to an existing work order through the RecuperarFecha* and RecuperarOT lookups. Last, the
' rows returned by an unfiltered Filter() are deleted and the new rows are saved.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General

''' <summary>
''' Business object for the generated plan rows; it serves both as the holder of the
''' tbMntoOTGeneraPreventivo entity and as a set of shared task functions run through
''' ProcessServer.ExecuteTask.
''' </summary>
Public Class MntoOTGeneraPreventivo
    Inherits BusinessHelper

    ' Define la entidad principal del objeto de negocio
    Const cnEntidad As String = "tbMntoOTGeneraPreventivo"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>
    ''' Keeps the base update tasks and appends key assignment, so rows added outside FPlanificacion
    ''' also get an IDOTPreventivo before they are saved.
    ''' </summary>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

#Region "Asignar Clave Primaria"
    ''' <summary>
    ''' Gives an autonumeric key only to rows in Added state whose IDOTPreventivo is empty; rows
    ''' that already carry a key, such as those FPlanificacion fills, keep it.
    ''' </summary>
    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDOTPreventivo")) = 0 Then
                data("IDOTPreventivo") = AdminData.GetAutoNumeric
            End If
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Input to FPlanificacion: an optional view filter and the inclusive planning range
    ''' FechaDesde..FechaHasta.
    ''' </summary>
    <Serializable()> Public Class DatosFPlanificacion
        Public FechaDesde As DateTime
        Public FechaHasta As DateTime
        Public FilView As Filter
        Public Sub New()
        End Sub
        Public Sub New(ByVal FilView As Filter, ByVal FechaDesde As Date, ByVal FechaHasta As Date)
            Me.FilView = FilView
            Me.FechaDesde = FechaDesde
            Me.FechaHasta = FechaHasta
        End Sub
    End Class
    ''' <summary>
    ''' Rebuilds the plan and returns the table as saved by Update. Several working variables
    ''' (period type, counter id, minimum and maximum days, interval) are declared outside the row
    ''' loop, so a row keeps any value an earlier row set and that its own branch does not assign.
    ''' </summary>
    <Task()> Public Shared Function FPlanificacion(ByVal data As DatosFPlanificacion, ByVal services As ServiceProvider) As DataTable

        Dim IntPeriodoMaximo As Integer
        Dim IntPeriodoMinimo As Integer
        Dim strTipoPeriodo As String
        Dim strContador As String
        Dim blnObligatorio As Boolean
        Dim blnCritero As Boolean

        ' The default work-order priority is read once and stamped on every generated row.
        Dim intPrioridadOT As Integer = New Cyrinex.Expertis.Business.General.Parametro().PrioridadOT
        Dim drNew As DataRow
        Dim drDatos As DataRow
        Dim curFechaInicio As DateTime
        Dim curFechaUltima As DateTime
        Dim curFechaAparitDe As DateTime
        Dim curFechaPrev As DateTime
        Dim curFechaUltimaIntervencion As DateTime
        Dim curFechaUltimaSolicitud As DateTime
        Dim tbOTsGeneradas As DataTable
        Dim dtDatos As DataTable
        Dim objElem As MntoOTGeneraPreventivo
        Dim dtDatosGenerados As DataTable
        Dim objUR As New MntoOTGeneraPreventivo
        Dim filContador As Filter
        Dim tlTBContador As DataTable

        Dim dayWeek As Integer
        Dim LngIntervaloContador As Integer


        tbOTsGeneradas = objUR.AddNew
        ' A Nothing or empty filter reads the whole view.
        Dim blnFilter As Boolean = (Not data.FilView Is Nothing AndAlso data.FilView.Count > 0)

        If blnFilter Then
            dtDatos = New DataEngine().Filter("vMntoGeneraOTPreventivo", data.FilView)
        Else
            dtDatos = New DataEngine().Filter("vMntoGeneraOTPreventivo")
        End If

        ' One Filter instance is cleared and reused for each meter-driven row's counter lookup.
        filContador = New Filter

        For Each drDatos In dtDatos.Select()

            ' ContadorFecha = 1 selects date-driven planning; any other value is handled as
            ' meter-driven.
            If drDatos("ContadorFecha") = 1 Then

                LngIntervaloContador = Nz(drDatos("Periodo"), 0)
                ' An unknown period code gives Nothing. VB compares Nothing equal to String.Empty,
                ' so the test further down skips that row.
                strTipoPeriodo = ProcessServer.ExecuteTask(Of Integer, String)(AddressOf TipoPeriodo, drDatos("TipoPeriodo"), services)

            Else
                ' Comprobar si el contador existe en la tabla de contadores
                strContador = drDatos("IDContadorPrev") & String.Empty

                filContador.Clear()
                filContador.Add("IDContadorPrev", FilterOperator.Equal, strContador)

                tlTBContador = New PreventivoContador().Filter(filContador)

                ' A counter id with no master record forces the interval to 0, which makes the row
                ' produce no dates.
                If tlTBContador Is Nothing OrElse tlTBContador.Rows.Count = 0 Then
                    ' El contador no existe
                    LngIntervaloContador = 0
                Else
                    LngIntervaloContador = Nz(drDatos("IntervaloContador"), 0)
                End If

                IntPeriodoMinimo = Nz(drDatos("periodoMinimo"), 0)
                ' A null maximum becomes 99999999 days, which in practice removes the upper clamp
                ' in FechaIncremento.
                IntPeriodoMaximo = Nz(drDatos("periodomaximo"), 99999999)

            End If

            blnCritero = drDatos("criterio")
            blnObligatorio = Nz(drDatos("obligatorio"), 0)

            ' Null start or last dates fall back to today, so only a stored OA zero date, never a
            ' null, reaches the zero-date checks below.
            curFechaInicio = Nz(drDatos("FechaInicio"), Today())
            curFechaUltima = Nz(drDatos("FechaUltima"), Today())

            ' A row is planned only with a non-zero interval. Date-driven rows also need a known
            ' period type.
            If LngIntervaloContador <> 0 _
                AndAlso (strTipoPeriodo <> String.Empty _
                OrElse Not drDatos("ContadorFecha") = 1) Then

                If drDatos("ContadorFecha") = 1 Then

                    If blnObligatorio AndAlso blnCritero Then
                        ' Si es obligatorio y criterio = 1 , obligatoria cada x dias, el siguiente será cuando x días 
                        ' se haya cumplido desde la última intervencion o desde la Fecha Inicio
                        ' si no tiene ninguna OT anterior, independientemente de la fecha en que genere el preventivo
                        curFechaPrev = curFechaInicio
                        ' Mandatory, interval-based: the period grid starts at FechaInicio, and
                        ' the first date searched for is the day after the last intervention. For
                        ' example, a last intervention on day 10 means searching from day 11.
                        curFechaAparitDe = IIf(curFechaUltima > Date.FromOADate(0), Date.FromOADate(curFechaUltima.ToOADate() + 1), curFechaInicio)
                    ElseIf blnObligatorio AndAlso Not blnCritero Then
                        ' Si es obligatorio y criterio = 0 , obligatoria en fecha determinada, la siguiente será 
                        ' cuando x días se haya cumplido desde la fecha inicio (si la fecha a partir de la que se 
                        ' genera el preventivo es menor que la fechaInicio) o desde la fecha a partir de la que
                        'se genera el preventivo (si esta es mayor que la fecha inicio)
                        curFechaPrev = IIf(curFechaInicio < curFechaUltima, curFechaUltima, curFechaInicio)
                        ' Mandatory, fixed-date: the grid is anchored on the later of start and
                        ' last date. When the last date is later, the search starts one full
                        ' period after it.
                        curFechaAparitDe = IIf(curFechaInicio < curFechaUltima, DateAdd(strTipoPeriodo, LngIntervaloContador, curFechaUltima), curFechaInicio)

                    ElseIf Not blnObligatorio AndAlso blnCritero Then

                        ' Si es opcional y criterio = 1 , opcional cada x dias, el siguiente será cuando x días 
                        ' se haya cumplido desde la última intervencion si tiene otra OT generada o desde la
                        ' fecha a partir de la que se genera el preventivo hasta la que se genera el preventivo
                        ' si no tiene ninguna ot anteriormente generada (que la fecha a partir de la que genera 
                        ' el preventivo sea mayor que la última intervencion
                        curFechaPrev = curFechaInicio
                        ' Optional, interval-based: the search starts on the day after the last
                        ' date only if that date is not before the requested range. Otherwise it
                        ' starts at FechaDesde.
                        curFechaAparitDe = IIf(data.FechaDesde <= curFechaUltima, Date.FromOADate(curFechaUltima.ToOADate() + 1), data.FechaDesde)


                    ElseIf Not blnObligatorio AndAlso Not blnCritero Then
                        curFechaPrev = IIf(curFechaInicio < curFechaUltima, curFechaUltima, curFechaInicio)
                        ' Optional, fixed-date: as in the mandatory fixed-date case, but the
                        ' search starts at FechaDesde when the last date lies before the range.
                        curFechaAparitDe = IIf(data.FechaDesde <= curFechaUltima, DateAdd(strTipoPeriodo, LngIntervaloContador, curFechaUltima), data.FechaDesde)
                    End If

                    Dim objDatosPrimera As New DatosFechaPrimera

                    objDatosPrimera.FechaAPartirDe = curFechaAparitDe
                    objDatosPrimera.FechaPrimero = curFechaPrev
                    objDatosPrimera.Periodo = LngIntervaloContador
                    objDatosPrimera.Unidad = strTipoPeriodo
                    ' Snaps the chosen anchor onto the first grid point on or after the search
                    ' start.
                    curFechaPrev = ProcessServer.ExecuteTask(Of DatosFechaPrimera, Date)(AddressOf FechaPrimera, objDatosPrimera, services)


                Else
                    ' With no recorded last date, or a start later than it, planning begins at
                    ' FechaInicio. Otherwise the next date comes from the counter history.
                    If curFechaUltima = Date.FromOADate(0) Then
                        curFechaPrev = curFechaInicio
                    ElseIf curFechaInicio > curFechaUltima Then
                        curFechaPrev = curFechaInicio
                    Else
                        Dim objDatosIncremento As New DatosFechaIncremento
                        objDatosIncremento.Contador = strContador
                        objDatosIncremento.Desde = curFechaUltima
                        objDatosIncremento.DiasMax = IntPeriodoMaximo
                        objDatosIncremento.DiasMin = IntPeriodoMinimo
                        objDatosIncremento.Incremento = LngIntervaloContador

                        curFechaPrev = ProcessServer.ExecuteTask(Of DatosFechaIncremento, Date)(AddressOf FechaIncremento, objDatosIncremento, services)
                    End If

                    ' Only optional meter plans are advanced up to FechaDesde; mandatory ones keep
                    ' earlier overdue dates, which then fall inside the range loop when FechaHasta
                    ' allows.
                    If Not blnObligatorio Then

                        ' Each step asks FechaIncremento for the next reading-based date. Its
                        ' far-future sentinel ends the loop when no readings or rate exist.
                        While curFechaPrev < data.FechaDesde
                            ' Calcular cuándo será la siguiente fecha
                            Dim objDatosIncremento2 As New DatosFechaIncremento
                            objDatosIncremento2.Contador = strContador
                            objDatosIncremento2.Desde = curFechaPrev
                            objDatosIncremento2.Incremento = LngIntervaloContador
                            objDatosIncremento2.DiasMin = IntPeriodoMinimo
                            objDatosIncremento2.DiasMax = IntPeriodoMaximo
                            curFechaPrev = ProcessServer.ExecuteTask(Of DatosFechaIncremento, Date)(AddressOf FechaIncremento, objDatosIncremento2, services)
                        End While
                    End If
                End If

                ' Emits one plan row per date until the date passes FechaHasta.
                While curFechaPrev <= data.FechaHasta
                    ' Weekday uses Sunday = 1 through Saturday = 7. The checks below rely on that
                    ' numbering.
                    dayWeek = Weekday(curFechaPrev)

                    While curFechaPrev <= data.FechaHasta
                        ' An exclusion flag equal to -1 moves the date forward one day and
                        ' advances dayWeek. Because the checks run in weekday order, consecutive
                        ' excluded days are skipped in one pass. For example, with Monday and
                        ' Tuesday excluded, a Monday becomes Wednesday.
                        If dayWeek = 1 And AreEquals(drDatos("DomingoExcluido"), -1) Then
                            dayWeek = dayWeek + 1
                            curFechaPrev = Date.FromOADate(curFechaPrev.ToOADate() + 1)
                        End If
                        If dayWeek = 2 And AreEquals(drDatos("LunesExcluido"), -1) Then
                            dayWeek = dayWeek + 1
                            curFechaPrev = Date.FromOADate(curFechaPrev.ToOADate() + 1)
                        End If
                        If dayWeek = 3 And AreEquals(drDatos("MartesExcluido"), -1) Then
                            dayWeek = dayWeek + 1
                            curFechaPrev = Date.FromOADate(curFechaPrev.ToOADate() + 1)
                        End If
                        If dayWeek = 4 And AreEquals(drDatos("MiercolesExcluido"), -1) Then
                            dayWeek = dayWeek + 1
                            curFechaPrev = Date.FromOADate(curFechaPrev.ToOADate() + 1)
                        End If
                        If dayWeek = 5 And AreEquals(drDatos("JuevesExcluido"), -1) Then
                            dayWeek = dayWeek + 1
                            curFechaPrev = Date.FromOADate(curFechaPrev.ToOADate() + 1)
                        End If
                        If dayWeek = 6 And AreEquals(drDatos("ViernesExcluido"), -1) Then
                            dayWeek = dayWeek + 1
                            curFechaPrev = Date.FromOADate(curFechaPrev.ToOADate() + 1)
                        End If
                        ' Only the Saturday check wraps dayWeek back to Sunday and repeats the
                        ' pass. Any other outcome leaves the inner loop with the current date.
                        If dayWeek = 7 And AreEquals(drDatos("SabadoExcluido"), -1) Then
                            dayWeek = 1
                            curFechaPrev = Date.FromOADate(curFechaPrev.ToOADate() + 1)
                        Else
                            Exit While
                        End If
                    End While

                    ' If skipping excluded days pushed the date past the range, the current view
                    ' row is finished and the next one starts.
                    If (curFechaPrev > data.FechaHasta) Then
                        Continue For
                    Else
                        ' Generar OTs
                        drNew = tbOTsGeneradas.NewRow

                        ' The key is set here directly, so AsignarClavePrimaria leaves it
                        ' unchanged when the table is updated.
                        drNew("IDOTPreventivo") = AdminData.GetAutoNumeric
                        drNew("IDActivo") = drDatos("IDActivo")
                        drNew("DescActivo") = drDatos("DescActivo")
                        drNew("IDPreventivo") = drDatos("IDPreventivo")
                        drNew("DescPreventivo") = drDatos("DescPreventivo")
                        drNew("ParadaPrev") = Nz(drDatos("ParadaPrev"), 0)
                        drNew("TiempoPrev") = Nz(drDatos("TiempoPrev"), 0)
                        drNew("IDProveedor") = drDatos("IDProveedor")
                        ' Only mandatory plans are marked for launch; no row is marked as already
                        ' generated.
                        drNew("lanzarOT") = blnObligatorio
                        drNew("OTgenerada") = False
                        drNew("FechaRealizacion") = curFechaPrev
                        drNew("FechaSolicitud") = curFechaPrev

                        Dim objDatosUltimaSolicitud As New DatosRecupFechaUltSol

                        objDatosUltimaSolicitud.IDActivo = drDatos("IDActivo")
                        objDatosUltimaSolicitud.IDPreventivo = drDatos("IDPreventivo")

                        ' The latest work-order request date for this asset and plan is queried
                        ' again for every generated row. An OA zero result is stored as null.
                        curFechaUltimaSolicitud = ProcessServer.ExecuteTask(Of DatosRecupFechaUltSol, Date)(AddressOf RecuperarFechaUltimaSolicitud, objDatosUltimaSolicitud, services)

                        If curFechaUltimaSolicitud <> Date.FromOADate(0) Then
                            drNew("FechaUltimaSolicitud") = curFechaUltimaSolicitud
                        Else
                            drNew("FechaUltimaSolicitud") = DBNull.Value
                        End If

                        drNew("IDPrioridad") = intPrioridadOT
                        drNew("IDRutaOT") = drDatos("IDRutaOT")
                        drNew("OrdenRuta") = Nz(drDatos("OrdenRuta"), 0)

                        Dim objDatosUltimaIntervencion As New DatosRecupFechaUltInter

                        objDatosUltimaIntervencion.IDActivo = drNew("IDActivo")
                        objDatosUltimaIntervencion.IDPreventivo = drNew("IDPreventivo")

                        ' Hay que buscar por el contador de intervenciones de la OT asociada (Id, Contador)
                        ' cogemos la fecha del contador de intervenciones que sea mayor e igual a la Fecha
                        ' de planificacion
                        curFechaUltimaIntervencion = ProcessServer.ExecuteTask(Of DatosRecupFechaUltInter, Date)(AddressOf RecuperarFechaUltimaIntervencion, objDatosUltimaIntervencion, services)

                        ' With no recorded last intervention, the planned date itself becomes the
                        ' lower bound for the work-order search.
                        If curFechaUltimaIntervencion = Date.FromOADate(0) Then
                            curFechaUltimaIntervencion = curFechaPrev
                        End If

                        Dim objDatosOT As New DatosRecupOT

                        objDatosOT.IDActivo = drNew("IDActivo")
                        objDatosOT.IDPreventivo = drNew("IDPreventivo")
                        objDatosOT.FechaSolicitud = curFechaUltimaIntervencion

                        ' Finds the most recent open work order requested on or after that bound.
                        dtDatosGenerados = ProcessServer.ExecuteTask(Of DatosRecupOT, DataTable)(AddressOf RecuperarOT, objDatosOT, services)

                        If Not dtDatosGenerados Is Nothing AndAlso dtDatosGenerados.Rows.Count > 0 Then
                            ' A work order is linked only when the planned date is not after the
                            ' latest request date. A date later than every existing request stays
                            ' unlinked.
                            If drNew("FechaSolicitud") <= curFechaUltimaSolicitud Then
                                drNew("IDOT") = dtDatosGenerados.Rows(0).Item("IDOT")
                                drNew("NROT") = dtDatosGenerados.Rows(0).Item("NROT")
                            End If
                        End If

                        ' Date plans step by the fixed period; meter plans ask the counter history
                        ' for the next date.
                        If AreEquals(drDatos("ContadorFecha"), enumpaContadorFecha.Fecha) Then
                            curFechaPrev = DateAdd(strTipoPeriodo, LngIntervaloContador, curFechaPrev)
                        Else
                            Dim objDatosIncremento3 As New DatosFechaIncremento
                            objDatosIncremento3.Contador = strContador
                            objDatosIncremento3.Desde = curFechaPrev
                            objDatosIncremento3.Incremento = LngIntervaloContador
                            objDatosIncremento3.DiasMin = IntPeriodoMinimo
                            objDatosIncremento3.DiasMax = IntPeriodoMaximo
                            curFechaPrev = ProcessServer.ExecuteTask(Of DatosFechaIncremento, Date)(AddressOf FechaIncremento, objDatosIncremento3, services)
                        End If

                        ' The row is added after the next date has been computed, so the loop
                        ' condition already sees the advanced date.
                        tbOTsGeneradas.Rows.Add(drNew)

                    End If
                End While

            End If
        Next

        objElem = New MntoOTGeneraPreventivo
        ' Deleting the rows from an unfiltered Filter() before Update keeps earlier runs from
        ' mixing with the new plan.
        Dim dtPendientes As DataTable = objElem.Filter()
        If Not dtPendientes Is Nothing AndAlso dtPendientes.Rows.Count > 0 Then objElem.Delete(dtPendientes)
        ' The caller receives the table returned by Update, not the one built locally.
        tbOTsGeneradas = objElem.Update(tbOTsGeneradas)

        Return tbOTsGeneradas

    End Function


#Region "Devuelve el tipo de periodo en función del entero pasado"
    ''' <summary>
    ''' Maps the stored period code to a DateAdd/DateDiff interval string: 0 days, 1 weeks, 2
    ''' months, 3 years. Any other code returns Nothing.
    ''' </summary>
    <Task()> Public Shared Function TipoPeriodo(ByVal IntTipoPeriodo As Integer, ByVal services As ServiceProvider) As String

        Dim strTipo As String
        Select Case IntTipoPeriodo
            Case 0
                strTipo = "d"
            Case 1
                strTipo = "ww"
            Case 2
                strTipo = "m"
            Case 3
                strTipo = "yyyy"
        End Select
        Return strTipo
    End Function

#End Region

    ''' <summary>
    ''' Input to FechaPrimera: the grid anchor (FechaPrimero), the earliest acceptable date
    ''' (FechaAPartirDe), the step count (Periodo) and its interval string (Unidad).
    ''' </summary>
    <Serializable()> Public Class DatosFechaPrimera
        Public FechaAPartirDe As DateTime
        Public FechaPrimero As DateTime
        Public Periodo As Integer
        Public Unidad As String
        Public Sub New()
        End Sub
    End Class
    ''' <summary>
    ''' Returns the first date of the form FechaPrimero + k·Periodo units that is not before
    ''' FechaAPartirDe. It mutates and returns data.FechaPrimero. Periodo must be non-zero;
    ''' FPlanificacion ensures this. Worked in days: anchor day 0, search start day 19, period 7
    ''' gives 19/7 = 2.71, floor 2, day 14, which is still early, so the result is day 21.
    ''' </summary>
    <Task()> Public Shared Function FechaPrimera(ByVal data As DatosFechaPrimera, ByVal services As ServiceProvider) As DateTime
        Dim vlLongdate As Integer
        ' Hay que calcular desde la primera fecha hasta la primera fecha > fecha a partir de la que se genera
        'el preventivo
        vlLongdate = DateDiff(data.Unidad, data.FechaPrimero, data.FechaAPartirDe, FirstDayOfWeek.System, FirstWeekOfYear.System)
        ' Int floors toward minus infinity, so a search start before the anchor also works. Anchor
        ' day 0 and start day -5 give floor(-0.71) = -1, day -7, and then day 0.
        vlLongdate = Int(vlLongdate / data.Periodo)
        data.FechaPrimero = DateAdd(data.Unidad, CDbl(data.Periodo * vlLongdate), data.FechaPrimero)

        ' Flooring can land one step short of the search start; a single extra period then fixes
        ' it.
        If data.FechaPrimero < data.FechaAPartirDe Then
            data.FechaPrimero = DateAdd(data.Unidad, CDbl(data.Periodo), data.FechaPrimero)
        End If

        Return data.FechaPrimero

    End Function

#Region "Recuperar la fecha de la última intervención en función del contador de intervenciones"

    ''' <summary>
    ''' Keys for the last-intervention lookup.
    ''' </summary>
    <Serializable()> Public Class DatosRecupFechaUltInter
        Public IDActivo As String
        Public IDPreventivo As String
        Public Sub New()
        End Sub
    End Class
    ''' <summary>
    ''' Returns the newest FechaUltima stored in tbPreventivoActivo for the asset and plan. It
    ''' returns the OA zero date when no row exists or the value is null.
    ''' </summary>
    <Task()> Public Shared Function RecuperarFechaUltimaIntervencion(ByVal data As DatosRecupFechaUltInter, ByVal services As ServiceProvider) As DateTime
        Dim fiUltimaInter As DateTime = Date.FromOADate(0)
        Dim dtContador As DataTable
        Dim fiInter As Filter = New Filter
        fiInter.Add("IDPreventivo", FilterOperator.Equal, data.IDPreventivo)
        fiInter.Add("IDActivo", FilterOperator.Equal, data.IDActivo)


        dtContador = AdminData.GetData("tbPreventivoActivo", fiInter, "TOP 1 FechaUltima", "FechaUltima DESC")
        If Not dtContador Is Nothing AndAlso dtContador.Rows.Count > 0 Then
            If IsDBNull(dtContador.Rows(0).Item("FechaUltima")) Then
                fiUltimaInter = Date.FromOADate(0)
            Else
                fiUltimaInter = dtContador.Rows(0).Item("FechaUltima")
            End If
        End If
        Return fiUltimaInter

    End Function

#End Region

#Region "Recuperar fecha de generación de la OT más reciente"
    <Serializable()> Public Class DatosRecupFechaUltSol
        Public IDActivo As String
        Public IDPreventivo As String
        Public Sub New()
        End Sub
    End Class
    ''' <summary>
    ''' Returns the newest FechaSolicitud in tbMntoOT for the asset and plan. It returns the OA zero
    ''' date when no work order exists or the date is null.
    ''' </summary>
    <Task()> Public Shared Function RecuperarFechaUltimaSolicitud(ByVal data As DatosRecupFechaUltSol, ByVal services As ServiceProvider) As DateTime
        Dim fiUltimaSol As DateTime = Date.FromOADate(0)
        Dim dtUltimaSol As DataTable
        Dim fiSolicitud As Filter = New Filter
        fiSolicitud.Add("IDPreventivo", FilterOperator.Equal, data.IDPreventivo)
        fiSolicitud.Add("IDActivo", FilterOperator.Equal, data.IDActivo)


        dtUltimaSol = AdminData.GetData("tbMntoOT", fiSolicitud, "TOP 1 FechaSolicitud", "FechaSolicitud DESC")
        If Not dtUltimaSol Is Nothing AndAlso dtUltimaSol.Rows.Count > 0 Then
            If IsDBNull(dtUltimaSol.Rows(0).Item("FechaSolicitud")) Then
                fiUltimaSol = Date.FromOADate(0)
            Else
                fiUltimaSol = dtUltimaSol.Rows(0).Item("FechaSolicitud")
            End If
        End If
        Return fiUltimaSol

    End Function

#End Region

#Region "Recuperar la OT correspondiente por el identificador y la fecha de generación de esta"
    <Serializable()> Public Class DatosRecupOT
        Public IDActivo As String
        Public IDPreventivo As String
        Public FechaSolicitud As Date
        Public Sub New()
        End Sub
    End Class
    ''' <summary>
    ''' Returns at most one work order (IDOT, NROT) for the asset and plan that was requested on or
    ''' after FechaSolicitud and whose state is not "CE". Ties on date go to the highest NROT. The
    ''' result may be empty.
    ''' </summary>
    <Task()> Public Shared Function RecuperarOT(ByVal data As DatosRecupOT, ByVal services As ServiceProvider) As DataTable
        Dim fiOTGenerada As Filter
        Dim tbOTGenerada As DataTable

        fiOTGenerada = New Filter
        fiOTGenerada.Add("IDActivo", FilterOperator.Equal, data.IDActivo)
        fiOTGenerada.Add("IDPreventivo", FilterOperator.Equal, data.IDPreventivo)
        fiOTGenerada.Add(New DateFilterItem("FechaSolicitud", FilterOperator.GreaterThanOrEqual, data.FechaSolicitud))
        fiOTGenerada.Add("IDEstadoOT", FilterOperator.NotEqual, "CE")

        tbOTGenerada = AdminData.GetData("tbMntoOT", fiOTGenerada, "TOP 1 IDOT,NROT", "FechaSolicitud DESC, NROT DESC")
        Return tbOTGenerada

    End Function

#End Region

#Region "Hay que acceder al contador de fecha par saber a partir de que fecha del contador hay intervenciones"

    ''' <summary>
    ''' Input to FechaIncremento: counter id, start date, meter increment to reach, and minimum and
    ''' maximum day spacing, where a maximum of 0 disables the upper clamp.
    ''' </summary>
    <Serializable()> Public Class DatosFechaIncremento
        Public Contador As String
        Public Desde As DateTime
        Public Incremento As Double
        Public DiasMin As Integer
        Public DiasMax As Integer
        Public Sub New()
        End Sub
    End Class
    ''' <summary>
    ''' Finds the date on which the counter will have advanced by Incremento since Desde. It adds up
    ''' MedidaReseteo of the history readings after Desde in date order. If readings run out first,
    ''' it extrapolates with the master counter's Pendiente per day. The span is then clamped to
    ''' DiasMin..DiasMax days and the time of day dropped. Example: increment 100, readings of 40,
    ''' 30 and 50 on days 2, 5 and 9 reach 120 on day 9; with a maximum of 7 the result is Desde + 7
    ''' days.
    ''' </summary>
    <Task()> Public Shared Function FechaIncremento(ByVal data As DatosFechaIncremento, ByVal services As ServiceProvider) As DateTime
        Dim curAux As Date
        Dim dblMedida As Double
        Dim dblContadorAcumulado As Double
        Dim curFechaSiguiente As Date

        curAux = data.Desde
        dblContadorAcumulado = 0

        ' Obtener los registros que tengan en la fecha de contador mayor a la fecha inicio de planificación 
        ' para determinar a partir de qué fecha se va a recorrer la tabla de contadores
        Dim dtHist As PreventivoContadorHist
        dtHist = New PreventivoContadorHist

        Dim tbHist As DataTable
        Dim fi As Filter
        fi = New Filter
        fi.Add(New StringFilterItem("IDContadorPrev", data.Contador))
        fi.Add(New DateFilterItem("Fecha", FilterOperator.GreaterThan, data.Desde))
        ' Only readings strictly after Desde count, so the reading that produced Desde is not
        ' counted twice.
        tbHist = New PreventivoContadorHist().Filter(fi, "Fecha")

        If Not tbHist Is Nothing AndAlso tbHist.Rows.Count > 0 Then
            Dim drHist As DataRow
            For Each drHist In tbHist.Select(Nothing, "Fecha")
                ' curAux follows the date of the last reading added, ending on the one that
                ' reached the increment.
                If dblContadorAcumulado < data.Incremento Then
                    ' Si todavía no ha pasado el tiempo suficiente, seguir acumulando 
                    dblContadorAcumulado += drHist("MedidaReseteo")
                    curAux = drHist("Fecha")
                End If
                If data.Incremento <= dblContadorAcumulado Then
                    ' Si ya se ha cumplido el período incremental -> Ya tenemos la fecha del contador inicio
                    ' Salir del bucle
                    Exit For
                End If
            Next
        Else
            ' Si no hay datos de contadores posteriores a la fecha pasada, 
            ' -> estos al final de la planificación
            curFechaSiguiente = CDate("1/1/5000")
        End If

        ' En este punto curAux es la fecha de inicio de contador
        Dim dias As Double
        ' Not enough readings: the rest is projected from the counter's Pendiente rate, starting
        ' from the last reading or from Desde.
        If dblContadorAcumulado < data.Incremento Then
            ' No hay contadores para esta fecha, es que estamos al final
            ' Buscar el contador en el maestro
            Dim fi2 As Filter
            fi2 = New Filter
            fi2.Add(New StringFilterItem("IDContadorPrev", data.Contador))

            Dim filContador As DataTable = New PreventivoContador().Filter(fi2)
            If Not IsNothing(filContador) AndAlso filContador.Rows.Count > 0 Then
                dblMedida = Nz(filContador.Rows(0)("Pendiente"), 0)
            End If

            ' Without a rate, the far-future sentinel is returned at once, before the min/max
            ' clamp, so callers' range loops stop for this plan.
            If dblMedida = 0 Then
                ' El contador no existe o no tiene ninguna pendiente
                Return CDate("1/1/5000")
            Else
                ' Es que hay contadores y estamos al final -> Continuar hasta el final
                dias = (data.Incremento - dblContadorAcumulado) / dblMedida
                ' Rounds tiny projections up to at least one day. For example, 30 units left at 10
                ' per day gives 3 days, and 5 left at 10 per day gives 1 day.
                If dias < 1 Then dias = 1
                curAux = DateAdd(DateInterval.Day, dias, curAux)
            End If
        End If

        ' Es menor que el mínimo -> Utilizar el mínimo
        If data.DiasMin > DateDiff(DateInterval.Day, data.Desde, curAux) Then
            ' Taking only the date part drops any time of day from the result.
            curFechaSiguiente = DateAdd(DateInterval.Day, CDbl(data.DiasMin), data.Desde).Date
        ElseIf data.DiasMax > 0 And data.DiasMax < DateDiff(DateInterval.Day, data.Desde, curAux) Then
            ' Es mayor que el máximo -> Utilizar el máximo
            curFechaSiguiente = DateAdd(DateInterval.Day, CDbl(data.DiasMax), data.Desde).Date
        Else
            ' Utilizar la fecha calculada
            curFechaSiguiente = curAux.Date
        End If

        ' The result is the clamped date: Desde plus the minimum or maximum days when the span
        ' falls outside them, otherwise the computed date, always with no time part.
        Return curFechaSiguiente

    End Function

#End Region

End Class
