Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General

Partial Public Class ControlPresencia
    Inherits BusinessHelper

    ''' <summary>
    ''' Entity name handed to the base constructor, so the inherited helper knows which entity this
    ''' business object serves.
    ''' </summary>
    Private Const cnEntidad As String = "tbControlPresencia"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>
    ''' The base addnew tasks run first, then the key assignment, so a row created through AddNew
    ''' already carries its IDControlPresencia.
    ''' </summary>
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarIDControlPresencia)
    End Sub

    ''' <summary>
    ''' Only rows in the Added state get a fresh number from AdminData.GetAutoNumeric; modified or
    ''' unchanged rows keep their key. The task is registered for both the addnew and the update
    ''' process, and in each it leaves non-Added rows untouched.
    ''' </summary>
    <Task()> Public Shared Sub AsignarIDControlPresencia(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then data("IDControlPresencia") = AdminData.GetAutoNumeric
    End Sub

#Region " Validaciones "
    ''' <summary>
    ''' Validation order after the base tasks: mandatory fields first, then the existence of the
    ''' operator, then the existence of the absence reason when one is given.
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarOperario)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarMotivoAusencia)
    End Sub

    ''' <summary>
    ''' Each of the three required columns is checked with Length, and a zero length reports the
    ''' matching mandatory-field error.
    ''' </summary>
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDOperario")) = 0 Then ApplicationService.GenerateError("El Operario es un dato obligatorio.")
        If Length(data("Fecha")) = 0 Then ApplicationService.GenerateError("La Fecha es un dato obligatorio.")
        If Length(data("Hora")) = 0 Then ApplicationService.GenerateError("La Hora es un dato obligatorio.")
    End Sub

    <Task()> Public Shared Sub ValidarOperario(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' AndAlso binds tighter than OrElse, so this reads as Added OrElse (Modified AndAlso
        ' IDOperario changed against its Original version). A modified row whose operator is
        ' unchanged skips the database lookup entirely.
        If (data.RowState = DataRowState.Added OrElse data.RowState = DataRowState.Modified AndAlso AreDifferents(data("IDOperario"), data("IDOperario", DataRowVersion.Original))) Then

            Dim dt As DataTable
            ' A primary-key lookup on Operario; a Nothing or empty result means the operator does
            ' not exist, and the error is raised with the offending IDOperario as argument.
            dt = New Operario().SelOnPrimaryKey(data("IDOperario"))
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                ApplicationService.GenerateError("El Operario '|' no existe en la base de datos.", data("IDOperario"))
            End If
        End If
    End Sub

    <Task()> Public Shared Sub ValidarMotivoAusencia(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' MotivoAusencia is optional, so it is only checked when it has a value. Unlike
        ' ValidarOperario there is no RowState test, so every validated row with a reason queries
        ' MotivoAusencia again.
        If Length(data("MotivoAusencia")) > 0 Then
            Dim dt As DataTable
            dt = New MotivoAusencia().SelOnPrimaryKey(data("MotivoAusencia"))
            If dt Is Nothing OrElse dt.Rows.Count = 0 Then
                ApplicationService.GenerateError("El Motivo de Ausencia '|' no existe en la base de datos.", data("MotivoAusencia"))
            End If
        End If
    End Sub

#End Region

    ''' <summary>
    ''' On update the key is assigned first (for Added rows) and then Hora is normalised against
    ''' Fecha.
    ''' </summary>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIDControlPresencia)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarFormatoHora)
    End Sub

    <Task()> Public Shared Sub AsignarFormatoHora(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Hora is rebuilt from the year, month and day of Fecha and the hour, minute and second of
        ' Hora, so milliseconds are dropped and any date part stored in Hora is replaced. For
        ' example, Fecha at midnight of day D and Hora holding 08:15:30 on any other day give D at
        ' 08:15:30. The CType on Fecha requires it to hold a date whenever Hora has a value.
        If Length(data("Hora")) > 0 Then data("Hora") = New DateTime(CType(data("Fecha"), DateTime).Year, _
                                                                     CType(data("Fecha"), DateTime).Month, _
                                                                     CType(data("Fecha"), DateTime).Day, _
                                                                     CType(data("Hora"), DateTime).Hour, _
                                                                     CType(data("Hora"), DateTime).Minute, _
                                                                     CType(data("Hora"), DateTime).Second)
    End Sub

#Region "Parte del Operario"
    ''' <summary>
    ''' Input for SaveDataParte: which operator is punching, what kind of punch CheckNextParte
    ''' decided, and an optional absence reason.
    ''' </summary>
    <Serializable()> _
    Public Class DataParteOperario
        Public IDOperario As String
        Public IDMotivoAusencia As String
        ''' <summary>
        ''' Selects the branch in SaveDataParte; normally the value returned by CheckNextParte for
        ''' the same operator.
        ''' </summary>
        Public IDTipoAlta As enumTipoAltaParte
        ''' <summary>
        ''' Only read in the TipoEntrada/TipoEntradaPrimera branch with an absence reason; neither
        ''' constructor sets it, so it stays at DateTime's default unless the caller fills it.
        ''' </summary>
        Public HoraEntrada As DateTime

        Public Sub New()

        End Sub

        ''' <summary>
        ''' IDMotivoAusencia defaults to an empty string, which the Length checks in SaveDataParte
        ''' treat as "no reason".
        ''' </summary>
        Public Sub New(ByVal IDOperario As String, ByVal IDTipoAlta As enumTipoAltaParte, Optional ByVal IDMotivoAusencia As String = "")
            Me.IDOperario = IDOperario
            Me.IDTipoAlta = IDTipoAlta
            Me.IDMotivoAusencia = IDMotivoAusencia
        End Sub
    End Class

    ''' <summary>
    ''' Values produced by CheckNextParte: TipoEntradaPrimera when the operator has no row today,
    ''' TipoSalida after an entry, TipoEntrada after a plain exit, and TipoEntradaConAusencia after
    ''' an exit carrying an absence reason.
    ''' </summary>
    Public Enum enumTipoAltaParte
        TipoEntrada = 0
        TipoEntradaPrimera = 1
        TipoSalida = 2
        TipoEntradaConAusencia = 3
    End Enum

    ''' <summary>
    ''' Writes one punch row, or three in the entry-with-reason case, for today. Fecha is Today and
    ''' Hora comes from the server clock, so punches carry the server's time, not the caller's.
    ''' </summary>
    <Task()> Public Shared Sub SaveDataParte(ByVal data As DataParteOperario, ByVal services As ServiceProvider)

        ' Entrada / Salida del parte
        If Length(data.IDOperario) > 0 Then

            Dim bo As New ControlPresencia
            ' AddNew supplies the table whose schema NewRow uses. The main row is built first but
            ' added to the table only after the Select Case, so in the three-row case the two
            ' extra rows sit ahead of it in the table.
            Dim dtControlPresencia As DataTable = bo.AddNew
            Dim drControlPresencia As DataRow = dtControlPresencia.NewRow
            Dim drControlPresenciaEntrada, drControlPresenciaSalida As DataRow
            With data

                Select Case .IDTipoAlta
                    ' An entry with an absence reason records the absence retroactively. With
                    ' HoraEntrada 08:00 and now 10:00 it writes Entrada=True at 08:00 with the
                    ' reason, Entrada=False at 09:59 with the reason, then the main Entrada=True
                    ' at 10:00 without one. TratarDetallePartes then counts 08:00–09:59 as absence
                    ' and opens work at 10:00.
                    Case enumTipoAltaParte.TipoEntrada, enumTipoAltaParte.TipoEntradaPrimera
                        drControlPresencia("Entrada") = True
                        If Length(data.IDMotivoAusencia) > 0 Then
                            drControlPresenciaSalida = dtControlPresencia.NewRow
                            drControlPresenciaSalida("IDControlPresencia") = AdminData.GetAutoNumeric
                            drControlPresenciaSalida("IDOperario") = data.IDOperario
                            drControlPresenciaSalida("Fecha") = Today.Date
                            drControlPresenciaSalida("Hora") = data.HoraEntrada
                            drControlPresenciaSalida("MotivoAusencia") = data.IDMotivoAusencia
                            drControlPresenciaSalida("Entrada") = True
                            dtControlPresencia.Rows.Add(drControlPresenciaSalida)

                            drControlPresenciaEntrada = dtControlPresencia.NewRow
                            drControlPresenciaEntrada("IDControlPresencia") = AdminData.GetAutoNumeric
                            drControlPresenciaEntrada("IDOperario") = data.IDOperario
                            drControlPresenciaEntrada("Fecha") = Today.Date
                            ' One minute before now keeps the closing row strictly earlier than
                            ' the main entry, so sorting by Hora places it before the 10:00 entry.
                            drControlPresenciaEntrada("Hora") = Date.Now.AddMinutes(-1)
                            drControlPresenciaEntrada("MotivoAusencia") = data.IDMotivoAusencia
                            drControlPresenciaEntrada("Entrada") = False
                            dtControlPresencia.Rows.Add(drControlPresenciaEntrada)

                        End If

                    ' A return from an absence: the reason of today's latest exit is copied onto
                    ' this entry. Later, TratarDetallePartes finds the absence already open from
                    ' the exit, so this entry closes it and starts a new work span.
                    Case enumTipoAltaParte.TipoEntradaConAusencia
                        Dim strMotivoAusencia As String
                        strMotivoAusencia = ProcessServer.ExecuteTask(Of String, String)(AddressOf GetOperarioMotivoSalida, data.IDOperario, services)
                        ' Length returns a number; any non-zero value converts to True here, so
                        ' the reason is copied only when one was found.
                        If Length(strMotivoAusencia) Then
                            drControlPresencia("MotivoAusencia") = strMotivoAusencia
                        End If
                        drControlPresencia("Entrada") = True

                    ' An exit with a reason marks the operator as leaving for an absence; without
                    ' one it is a plain end of work.
                    Case enumTipoAltaParte.TipoSalida
                        If Length(data.IDMotivoAusencia) > 0 Then
                            drControlPresencia("MotivoAusencia") = data.IDMotivoAusencia
                        End If
                        drControlPresencia("Entrada") = False
                End Select

                ' These fields are common to every branch. The main row gets its own auto number
                ' and the full current timestamp in Hora, seconds included.
                drControlPresencia("IDControlPresencia") = AdminData.GetAutoNumeric
                drControlPresencia("IDOperario") = .IDOperario
                drControlPresencia("Fecha") = Today.Date
                drControlPresencia("Hora") = Date.Now

            End With
            dtControlPresencia.Rows.Add(drControlPresencia)
            ' All rows built above, whether one or three, are saved in a single Update call on the
            ' same business object.
            bo.Update(dtControlPresencia)
        Else
            ' With no operator nothing is written; the same message as the mandatory-field
            ' validation is reported.
            ApplicationService.GenerateError("El Operario es un dato obligatorio.")
        End If
    End Sub

    ''' <summary>
    ''' Finds the reason on the operator's latest exit today that is earlier than now and has a
    ''' non-null MotivoAusencia. Ordering by Hora DESC and then IDControlPresencia DESC breaks ties
    ''' between rows with the same time, so the most recent row wins. Returns an empty string when
    ''' no such row exists.
    ''' </summary>
    <Task()> Public Shared Function GetOperarioMotivoSalida(ByVal IDOperario As String, ByVal services As ServiceProvider) As String

        Dim strMotivoAusencia As String = String.Empty

        Dim fMotivo As New Filter
        fMotivo.Add("IDOperario", FilterOperator.Equal, IDOperario)
        fMotivo.Add("Fecha", FilterOperator.Equal, Today.Date)
        fMotivo.Add("Hora", FilterOperator.LessThan, Date.Now)
        fMotivo.Add("Entrada", FilterOperator.Equal, False)
        fMotivo.Add(New IsNullFilterItem("MotivoAusencia", False))

        Dim dtControlOperarios As DataTable = New ControlPresencia().Filter(fMotivo, "Hora DESC, IDControlPresencia DESC", "MotivoAusencia")

        If Not dtControlOperarios Is Nothing AndAlso dtControlOperarios.Rows.Count > 0 Then
            strMotivoAusencia = CStr(dtControlOperarios.Rows(0)("MotivoAusencia"))
        End If

        Return strMotivoAusencia
    End Function

    ''' <summary>
    ''' Decides the next punch type from the newest row of today, ordered by Hora and then by ID
    ''' descending. Example: if the newest row is Entrada=False with a reason, the result is
    ''' TipoEntradaConAusencia. An Entrada value matching neither Case falls off the end of the
    ''' function and returns 0, which is TipoEntrada.
    ''' </summary>
    <Task()> Public Shared Function CheckNextParte(ByVal IDOperario As String, _
                                                    ByVal services As ServiceProvider) As enumTipoAltaParte
        ' Comprobamos si se da de alta un nuevo parte o una salida
        Dim dtParte As DataTable
        Dim fParte As New Filter
        fParte.Add("IDOperario", FilterOperator.Equal, IDOperario, FilterType.String)
        fParte.Add("Fecha", FilterOperator.Equal, Today.Date, FilterType.Date)

        dtParte = New ControlPresencia().Filter(fParte, "Hora DESC, IDControlPresencia DESC", Nothing)

        If Not dtParte Is Nothing AndAlso dtParte.Rows.Count > 0 Then
            Select Case dtParte.Rows(0)("Entrada")
                Case True
                    Return enumTipoAltaParte.TipoSalida
                Case False
                    If Length(dtParte.Rows(0)("MotivoAusencia")) > 0 Then
                        Return enumTipoAltaParte.TipoEntradaConAusencia
                    Else
                        Return enumTipoAltaParte.TipoEntrada
                    End If
            End Select
        Else
            Return enumTipoAltaParte.TipoEntradaPrimera
        End If
    End Function

    ''' <summary>
    ''' Returns the Hora of the operator's newest row today. When there is no row, or the Hora is
    ''' null, the result is DateTime's default value, which callers can compare against Nothing.
    ''' </summary>
    <Task()> Public Shared Function GetHoraUltimoParte(ByVal IDOperario As String, ByVal services As ServiceProvider) As DateTime
        ' Obtenemos la hora del ultimo parte que da de alta un Operario
        Dim dtParte As DataTable
        Dim fParte As New Filter
        Dim dHorarioOperarioParte As New DateTime

        fParte.Add("IDOperario", FilterOperator.Equal, IDOperario)
        fParte.Add("Fecha", FilterOperator.Equal, Today.Date)

        dtParte = New ControlPresencia().Filter(fParte, "Hora DESC, IDControlPresencia DESC", Nothing)

        If Not dtParte Is Nothing AndAlso dtParte.Rows.Count > 0 Then

            dHorarioOperarioParte = Nz(dtParte.Rows(0)("Hora"), New DateTime)

        End If

        Return dHorarioOperarioParte

    End Function

#End Region

#Region "Consulta Dedicacion del Operario"

    ''' <summary>
    ''' Criteria for the dedication report and for RecalcularPartes. Nullable fields let "not given"
    ''' differ from zero or a real date.
    ''' </summary>
    <Serializable()> _
    Public Class DataGetDedicacion
        Public IDOperario As String
        ''' <summary>
        ''' Inclusive date bounds, applied both to the presence view query and again to the final
        ''' result rows.
        ''' </summary>
        Public FechaDesde, FechaHasta As Nullable(Of Date)
        ''' <summary>
        ''' Lower thresholds for the result: a row is kept only when its value is strictly greater
        ''' than the given one.
        ''' </summary>
        Public HorasTrabajadas, HorasAusencia As Nullable(Of Double)
    End Class

    ''' <summary>
    ''' Work item passed between the dedication tasks: dtDedicacion is the shared result table that
    ''' TratarDetallePartes appends to, and dtOperarios holds the rows the next task must process.
    ''' </summary>
    Public Class DataTratarDedicacion
        Public dtDedicacion As DataTable
        Public dtOperarios As DataTable
    End Class

    ''' <summary>
    ''' Per operator and date work item for TratarDetallePartes; the inherited dtOperarios holds
    ''' that day's punches in time order.
    ''' </summary>
    Public Class DataTratarDetallePartes
        Inherits DataTratarDedicacion

        Public IDOperario As String
        Public DescOperario As String
        Public Fecha As DateTime
        ''' <summary>
        ''' Left Nothing when the calendar row has no shift type, in which case GetHorasCalendario
        ''' yields 0 calendar hours.
        ''' </summary>
        Public IDTipoTurno As String
    End Class

    ''' <summary>
    ''' Builds the report: it gets the empty result structure, then the operator/date rows, and
    ''' routes operators with a shift crossing midnight through TratarDedicacionTurnoCambioDia one
    ''' by one, while the rest go through TratarDedicacion in one batch. Finally it trims the rows
    ''' by date range and by hour thresholds.
    ''' </summary>
    <Task()> Public Shared Function GetDedicacionOperario(ByVal data As DataGetDedicacion, ByVal services As ServiceProvider) As DataTable

        ' Obtenemos la estructura de la dedicacion
        Dim dtDedicacion As DataTable = ProcessServer.ExecuteTask(Of Object, DataTable)(AddressOf GetEstructuraDedicacion, Nothing, services)

        ' Obtenemos las fechas en las que el operario ha firmado la entrada
        Dim dtFichajes As DataTable = ProcessServer.ExecuteTask(Of DataGetDedicacion, DataTable)(AddressOf GetFechasOperario, data, services)

        ' GetFechasOperario returns a cloned table rather than Nothing, so an empty result simply
        ' skips everything and returns the empty structure.
        If dtFichajes.Rows.Count > 0 Then
            ' Preparamos el filtro de los detalles de los partes para las fechas y operarios obtenidos anteriormente
            ' excluyendo las fechas sin tipo de turno, que no disponian de un calendario para el Operario
            Dim ftrDetalles As New Filter(FilterUnionOperator.Or)
            For Each drFichajes As DataRow In dtFichajes.Rows
                Dim fOperarioFecha As New Filter
                fOperarioFecha.Add(New StringFilterItem("IDOperario", drFichajes("IDOperario")))
                fOperarioFecha.Add(New DateFilterItem("Fecha", FilterOperator.Equal, drFichajes("Fecha")))
                fOperarioFecha.Add(New IsNullFilterItem("IDTipoTurno", False))

                ftrDetalles.Add(fOperarioFecha)
            Next

            ' Comprobamos si existen turnos cuyos partes tenga cambio de dia
            If ProcessServer.ExecuteTask(Of DataTable, Boolean)(AddressOf ExistenTurnosCambioDiaCalendario, dtFichajes, services) Then

                ' Obtenemos todos los turnos cuyos partes tenga cambio de dia
                Dim listaTurnosCambioDia As List(Of String) = ProcessServer.ExecuteTask(Of Object, List(Of String))(AddressOf GetTurnosCambioDia, Nothing, services)

                ' Obtenemos la lista de operarios de los fichajes
                Dim listaOperarios As List(Of String) = dtFichajes.AsEnumerable().Select(Function(r) CStr(r("IDOperario")).ToLower).Distinct().ToList()

                ' Operarios que no tienen turnos con cambio de dia, se trataran aparte
                Dim listaOperariosSinCambioDia As New List(Of String)

                ' The operator list is lowercased and distinct, so operators differing only in
                ' case are treated as one. Each operator is classified by whether any shift type
                ' on their dates is in the midnight-crossing list.
                For Each idOperario As String In listaOperarios

                    ' Obtenemos la lista de tipos de turnos del calendario del operario
                    Dim listaTurnosOperario As List(Of String) = dtFichajes.AsEnumerable().Where(Function(r) Not r.IsNull("IDTipoTurno") AndAlso CStr(r("IDOperario")).Equals(idOperario, StringComparison.OrdinalIgnoreCase)).Select(Function(r) CStr(r("IDTipoTurno")).ToLower).Distinct().ToList()

                    ' Obtenemos las lineas del operario ordenadas por fecha
                    Dim drsOperarioOrdenado As List(Of DataRow) = dtFichajes.AsEnumerable().Where(Function(r) CStr(r("IDOperario")).Equals(idOperario, StringComparison.OrdinalIgnoreCase)).OrderBy(Function(r) r("Fecha")).ToList()

                    ' CopyToDataTable throws on an empty sequence, so the split is only attempted
                    ' when the operator has rows.
                    If drsOperarioOrdenado.Count > 0 Then

                        ' The operator goes through the per-day path if at least one of their
                        ' shift types matches, ignoring case, a cached midnight-crossing shift.
                        If listaTurnosOperario.Where(Function(t) listaTurnosCambioDia.Any(Function(s) s.Equals(t, StringComparison.OrdinalIgnoreCase))).Any() Then

                            Dim dataTurnoCambioDia As New DataTratarDedicacion
                            dataTurnoCambioDia.dtDedicacion = dtDedicacion
                            ' Only this operator's rows, sorted by date, are passed on.
                            ' TratarDedicacionTurnoCambioDia looks up the previous day among these
                            ' rows, so the neighbouring days added by GetFechasOperario must be
                            ' present here.
                            dataTurnoCambioDia.dtOperarios = drsOperarioOrdenado.CopyToDataTable()
                            ProcessServer.ExecuteTask(Of DataTratarDedicacion)(AddressOf TratarDedicacionTurnoCambioDia, dataTurnoCambioDia, services)

                        Else

                            listaOperariosSinCambioDia.Add(idOperario)

                        End If

                    End If

                Next

                ' Si hay operarios sin turnos con cambio de dia los calculamos aparte
                If listaOperariosSinCambioDia.Count > 0 Then
                    ' Every listed operator contributed at least one row, so this list is never
                    ' empty when CopyToDataTable runs.
                    Dim drsSinCambioDia As List(Of DataRow) = dtFichajes.AsEnumerable().Where(Function(r) listaOperariosSinCambioDia.Any(Function(s) s.Equals(CStr(r("IDOperario")), StringComparison.OrdinalIgnoreCase))).OrderBy(Function(r) r("Fecha")).ToList()

                    Dim dataTurnoSinCambioDia As New DataTratarDedicacion
                    dataTurnoSinCambioDia.dtDedicacion = dtDedicacion
                    dataTurnoSinCambioDia.dtOperarios = drsSinCambioDia.CopyToDataTable()
                    ProcessServer.ExecuteTask(Of DataTratarDedicacion)(AddressOf TratarDedicacion, dataTurnoSinCambioDia, services)
                End If

            Else

                ' No date carries a midnight-crossing shift, so the whole operator/date table is
                ' processed in one batch.
                Dim dataTratarDedicacionTurnoSinCambioDia As New DataTratarDedicacion
                dataTratarDedicacionTurnoSinCambioDia.dtDedicacion = dtDedicacion
                dataTratarDedicacionTurnoSinCambioDia.dtOperarios = dtFichajes
                ProcessServer.ExecuteTask(Of DataTratarDedicacion)(AddressOf TratarDedicacion, dataTratarDedicacionTurnoSinCambioDia, services)

            End If

            ' The date range is applied again because GetFechasOperario can add neighbouring days
            ' outside it for shifts that cross midnight, and those days produce result rows of
            ' their own.
            If dtDedicacion.Rows.Count > 0 Then

                ' Filtramos de entre las fechas de la dedicacion
                ' las que estan en el rango de las fechas que se estan filtrando

                Dim drsResultado As List(Of DataRow) = Nothing

                ' Both bounds are inclusive. With neither bound set, drsResultado stays Nothing
                ' and the table is left as it is.
                If data.FechaDesde.HasValue AndAlso data.FechaHasta.HasValue Then
                    drsResultado = dtDedicacion.AsEnumerable().Where(Function(c) c("Fecha") >= data.FechaDesde AndAlso c("Fecha") <= data.FechaHasta).ToList()
                ElseIf Not data.FechaDesde Is Nothing Then
                    drsResultado = dtDedicacion.AsEnumerable().Where(Function(c) c("Fecha") >= data.FechaDesde).ToList()
                ElseIf Not data.FechaHasta Is Nothing Then
                    drsResultado = dtDedicacion.AsEnumerable().Where(Function(c) c("Fecha") <= data.FechaHasta).ToList()
                End If

                If Not drsResultado Is Nothing Then
                    If drsResultado.Count > 0 Then
                        ' CopyToDataTable cannot build a table from an empty list, so an empty
                        ' match clears the existing table instead, keeping its columns.
                        dtDedicacion = drsResultado.CopyToDataTable()
                    Else
                        dtDedicacion.Clear()
                    End If
                End If

                If dtDedicacion.Rows.Count > 0 Then

                    ' Filtramos por HorasTrabajadas y/o HorasAusencia
                    drsResultado = Nothing

                    ' Threshold filter on worked and/or absence hours; with both given, a row must
                    ' exceed both. Example: HorasTrabajadas 8 keeps a row with 8.5 and drops one
                    ' with exactly 8.
                    If (Length(data.HorasTrabajadas) > 0 OrElse Length(data.HorasAusencia) > 0) Then

                        If (Length(data.HorasTrabajadas) > 0 AndAlso Length(data.HorasAusencia) > 0) Then
                            drsResultado = dtDedicacion.AsEnumerable().Where(Function(c) c("HorasTrabajadas") > data.HorasTrabajadas AndAlso c("HorasAusencia") > data.HorasAusencia).ToList()
                        ElseIf (Length(data.HorasTrabajadas) > 0) Then
                            drsResultado = dtDedicacion.AsEnumerable().Where(Function(c) c("HorasTrabajadas") > data.HorasTrabajadas).ToList()

                        ElseIf Length(data.HorasAusencia) > 0 Then
                            drsResultado = dtDedicacion.AsEnumerable().Where(Function(c) c("HorasAusencia") > data.HorasAusencia).ToList()

                        End If

                        If Not drsResultado Is Nothing Then
                            If drsResultado.Count > 0 Then
                                dtDedicacion = drsResultado.CopyToDataTable()
                            Else
                                dtDedicacion.Clear()
                            End If
                        End If

                    End If
                End If
            End If
        End If

        ' Rows come in processing order: in the midnight-crossing path, each such operator's days
        ' come first, then the batched remaining operators; the result is not re-sorted.
        Return dtDedicacion

    End Function

    ''' <summary>
    ''' Returns an empty table with nine columns; the argument is not used. All hour columns are
    ''' Double, and TratarDetallePartes fills each of them for every row it adds.
    ''' </summary>
    <Task()> Public Shared Function GetEstructuraDedicacion(ByVal data As Object, ByVal services As ServiceProvider) As DataTable
        ' Creamos un DataTable con la estructura de la dedicacion y las columnas de horas
        ' a partir de la entrada y la salida para calcular el total de horas entre estas fechas
        Dim dtDedicacion As New DataTable

        dtDedicacion.Columns.Add("IDOperario", GetType(String))
        dtDedicacion.Columns.Add("DescOperario", GetType(String))
        dtDedicacion.Columns.Add("Fecha", GetType(Date))
        dtDedicacion.Columns.Add("HorasTrabajadas", GetType(Double))
        dtDedicacion.Columns.Add("HorasCalendario", GetType(Double))
        dtDedicacion.Columns.Add("HorasAusencia", GetType(Double))
        dtDedicacion.Columns.Add("HorasAusenciaComputables", GetType(Double))
        dtDedicacion.Columns.Add("HorasAusenciaNoComputables", GetType(Double))
        dtDedicacion.Columns.Add("DiferenciaHoras", GetType(Double))

        Return dtDedicacion

    End Function

    ''' <summary>
    ''' Returns one row per operator, date and shift type from the presence view, within the
    ''' optional operator and date filters. When overnight shifts exist it also adds, per operator
    ''' with such a shift, the day a shift ends and the days on which neighbouring overnight shifts
    ''' start or end. The result is sorted by lowercased operator and then date.
    ''' </summary>
    <Task()> Public Shared Function GetFechasOperario(ByVal data As DataGetDedicacion, ByVal services As ServiceProvider) As DataTable

        ' Obtenemos todas las fechas donde los operarios han firmado su entrada

        Dim hayCambioDiaOperario As Boolean
        Dim fEntradaControlPresencia As New Filter
        Dim dtPresenciaDistinct As DataTable
        Dim dtPresencia As DataTable

        If Length(data.IDOperario) > 0 Then
            fEntradaControlPresencia.Add(New StringFilterItem("IDOperario", data.IDOperario))
        End If

        If data.FechaDesde.HasValue Then
            fEntradaControlPresencia.Add(New DateFilterItem("Fecha", FilterOperator.GreaterThanOrEqual, data.FechaDesde))
        End If
        If data.FechaHasta.HasValue Then
            fEntradaControlPresencia.Add(New DateFilterItem("Fecha", FilterOperator.LessThanOrEqual, data.FechaHasta))
        End If

        Dim bo As New ControlPresencia
        ' The sort by IDOperario and Fecha matters: the loop below detects a new operator only by
        ' comparing with the previous row's IDOperario.
        dtPresencia = New BE.DataEngine().Filter("vCIControlDedicacionOperario", fEntradaControlPresencia, Nothing, "IDOperario, Fecha", False, False)

        'Obtenemos solo las fechas/operarios diferentes, ya que de la entrada al trabajo hasta la salida solo tenemos que iterar una vez
        dtPresenciaDistinct = dtPresencia.DefaultView.ToTable(True, "IDOperario", "DescOperario", "Fecha", "IDTipoTurno")

        ' Creamos una estructura identica al dtPresenciaDistinct para añadir las fechas que faltan por limitaciones del filtro de fechas
        Dim dtPresenciaDistinctConAnadido As DataTable = dtPresenciaDistinct.Clone

        ' With no presence rows the empty clone is returned, and LoadTurnosInfo is not called, so
        ' the shift cache stays unfilled for this provider.
        If dtPresenciaDistinct.Rows.Count > 0 Then

            'Cargamos la informacion de los turnos una sola vez
            ProcessServer.ExecuteTask(Of Filter)(AddressOf LoadTurnosInfo, Nothing, services)

            'Comprobamos si existen turnos cuyos partes tenga cambio de dia
            If ProcessServer.ExecuteTask(Of Object, Boolean)(AddressOf ExistenTurnosCambioDia, Nothing, services) Then

                ' Holds the operator of the previous row; with Option Compare Text the <> below
                ' ignores case. hayCambioDiaOperario is computed on an operator's first row and
                ' reused for the following rows of the same operator.
                Dim IDOperarioAnterior As String = String.Empty

                For Each row As DataRow In dtPresenciaDistinct.Rows

                    ' The row is copied unless the same operator and date are already present, for
                    ' example added earlier as a neighbour day. Rows that differ only by
                    ' IDTipoTurno therefore keep only the first one.
                    If Not dtPresenciaDistinctConAnadido.AsEnumerable().Where(Function(r) CStr(r("IDOperario")).Equals(CStr(row("IDOperario")), StringComparison.OrdinalIgnoreCase) AndAlso r("Fecha") = row("Fecha")).Any() Then
                        dtPresenciaDistinctConAnadido.Rows.Add(row.ItemArray)
                    End If

                    'Si es la primera vez que se ejecuta para un operario, comprobamos si tiene turnos con cambio de dia
                    If IDOperarioAnterior <> row("IDOperario") Then

                        IDOperarioAnterior = CStr(row("IDOperario"))

                        ' Obtenemos la lista de tipos de turnos del calendario del operario
                        Dim listaTurnosOperario As List(Of String) = dtPresenciaDistinct.AsEnumerable().Where(Function(r) Not r.IsNull("IDTipoTurno") AndAlso CStr(r("IDOperario")).Equals(CStr(row("IDOperario")), StringComparison.OrdinalIgnoreCase)).Select(Function(r) CStr(r("IDTipoTurno")).ToLower()).Distinct.ToList()

                        ' True when any of this operator's shift types is among the cached
                        ' midnight-crossing shifts.
                        hayCambioDiaOperario = ProcessServer.ExecuteTask(Of List(Of String), Boolean)(AddressOf ExistenTurnosCambioDiaCalendarioOperario, listaTurnosOperario, services)

                    End If

                    ' Neighbour days are added only for operators with an overnight shift
                    ' somewhere on their dates. Other operators' rows are copied unchanged.
                    If hayCambioDiaOperario Then

                        ' Añadimos el dia de la salida del turno de la entrada
                        If Length(row("IDTipoTurno")) > 0 Then
                            Dim turnoPeriodo As New DataGetTurnoPeriodo(CStr(row("IDTipoTurno")), CDate(row("Fecha")))
                            Dim turnoFechas As DataGetTurnoFechas = ProcessServer.ExecuteTask(Of DataGetTurnoPeriodo, DataGetTurnoFechas)(AddressOf GetTurnoFechas, turnoPeriodo, services)

                            ' A shift counts as crossing midnight only when both times are set and
                            ' their day numbers differ. If GetTurnoFechas gives 22:00 on D and
                            ' 06:00 on D+1, a row for D+1 with the same shift type is added,
                            ' unless the operator already has one there.
                            If Not (turnoFechas.fechaInicio = Nothing OrElse _
                                turnoFechas.fechaFin = Nothing OrElse _
                                turnoFechas.fechaInicio.Day = turnoFechas.fechaFin.Day) Then

                                ' Both the source rows and the accumulated rows are checked, so a
                                ' day already fetched from the view or already added is never
                                ' duplicated.
                                If Not dtPresenciaDistinct.AsEnumerable().Where(Function(r) CStr(r("IDOperario")).Equals(CStr(row("IDOperario")), StringComparison.OrdinalIgnoreCase) AndAlso r("Fecha") = turnoFechas.fechaFin.Date).Any() Then
                                    If Not dtPresenciaDistinctConAnadido.AsEnumerable().Where(Function(r) CStr(r("IDOperario")).Equals(CStr(row("IDOperario")), StringComparison.OrdinalIgnoreCase) AndAlso r("Fecha") = turnoFechas.fechaFin.Date).Any() Then
                                        dtPresenciaDistinctConAnadido.Rows.Add(row("IDOperario"), row("DescOperario"), turnoFechas.fechaFin.Date, row("IDTipoTurno"))
                                    End If
                                End If
                            End If
                        End If

                        ' Miramos si existe la entrada del dia anterior
                        If Not dtPresenciaDistinct.AsEnumerable().Where(Function(r) CStr(r("IDOperario")).Equals(CStr(row("IDOperario")), StringComparison.OrdinalIgnoreCase) AndAlso r("Fecha") = CDate(row("Fecha")).AddDays(-1)).Any() Then

                            ' When the operator has no row on the previous day, the calendar is
                            ' queried for that day. No preloaded calendar is passed, so
                            ' GetTurnoOperarioDia hits the database on each call.
                            Dim operarioFecha As New DataOperarioFecha(CStr(row("IDOperario")), CDate(row("Fecha")).AddDays(-1))
                            Dim IDTipoTurnoAnterior As String = ProcessServer.ExecuteTask(Of DataOperarioFecha, String)(AddressOf GetTurnoOperarioDia, operarioFecha, services)

                            If Length(IDTipoTurnoAnterior) > 0 Then
                                Dim turnoPeriodoAnterior As New DataGetTurnoPeriodo(IDTipoTurnoAnterior, CDate(row("Fecha")).AddDays(-1))
                                Dim turnoFechasAnterior As DataGetTurnoFechas = ProcessServer.ExecuteTask(Of DataGetTurnoPeriodo, DataGetTurnoFechas)(AddressOf GetTurnoFechas, turnoPeriodoAnterior, services)

                                If Not (turnoFechasAnterior.fechaInicio = Nothing OrElse _
                                    turnoFechasAnterior.fechaFin = Nothing OrElse _
                                    turnoFechasAnterior.fechaInicio.Day = turnoFechasAnterior.fechaFin.Day) Then

                                    If Not dtPresenciaDistinctConAnadido.AsEnumerable().Where(Function(r) CStr(r("IDOperario")).Equals(CStr(row("IDOperario")), StringComparison.OrdinalIgnoreCase) AndAlso r("Fecha") = turnoFechasAnterior.fechaInicio.Date).Any() Then
                                        ' The added date is the start date of yesterday's
                                        ' overnight shift, recorded with that shift's own type
                                        ' rather than today's.
                                        dtPresenciaDistinctConAnadido.Rows.Add(row("IDOperario"), row("DescOperario"), turnoFechasAnterior.fechaInicio.Date, IDTipoTurnoAnterior)
                                    End If
                                End If
                            End If
                        End If

                        ' Miramos si existe la entrada del dia siguiente
                        If Not dtPresenciaDistinct.AsEnumerable().Where(Function(r) CStr(r("IDOperario")).Equals(CStr(row("IDOperario")), StringComparison.OrdinalIgnoreCase) AndAlso r("Fecha") = CDate(row("Fecha")).AddDays(1)).Any() Then

                            ' The mirror case for the next day: if the operator has no row there
                            ' but the calendar gives an overnight shift, the date on which that
                            ' shift ends is added, e.g. D+2 for a shift starting on D+1 at 22:00.
                            Dim operarioFecha As New DataOperarioFecha(CStr(row("IDOperario")), CDate(row("Fecha")).AddDays(1))
                            Dim IDTipoTurnoSiguiente As String = ProcessServer.ExecuteTask(Of DataOperarioFecha, String)(AddressOf GetTurnoOperarioDia, operarioFecha, services)

                            If Length(IDTipoTurnoSiguiente) > 0 Then
                                Dim turnoPeriodoSiguiente As New DataGetTurnoPeriodo(IDTipoTurnoSiguiente, CDate(row("Fecha")).AddDays(1))
                                Dim turnoFechasSiguiente As DataGetTurnoFechas = ProcessServer.ExecuteTask(Of DataGetTurnoPeriodo, DataGetTurnoFechas)(AddressOf GetTurnoFechas, turnoPeriodoSiguiente, services)

                                If Not (turnoFechasSiguiente.fechaInicio = Nothing OrElse _
                                    turnoFechasSiguiente.fechaFin = Nothing OrElse _
                                    turnoFechasSiguiente.fechaInicio.Day = turnoFechasSiguiente.fechaFin.Day) Then

                                    ' Miramos si ya existe
                                    If Not dtPresenciaDistinctConAnadido.AsEnumerable().Where(Function(r) CStr(r("IDOperario")).Equals(CStr(row("IDOperario")), StringComparison.OrdinalIgnoreCase) AndAlso r("Fecha") = turnoFechasSiguiente.fechaFin.Date).Any() Then
                                        dtPresenciaDistinctConAnadido.Rows.Add(row("IDOperario"), row("DescOperario"), turnoFechasSiguiente.fechaFin.Date, IDTipoTurnoSiguiente)
                                    End If
                                End If
                            End If
                        End If
                    End If

                Next

            Else

                ' No overnight shifts in the cache, so the distinct rows are used as they are.
                dtPresenciaDistinctConAnadido = dtPresenciaDistinct

            End If

        End If

        ' Devolvemos las fechas/operarios diferentes ordenados
        If dtPresenciaDistinctConAnadido.Rows.Count > 0 Then
            ' Sorting needs at least one row because CopyToDataTable throws on an empty sequence;
            ' an empty table is returned as is.
            dtPresenciaDistinctConAnadido = dtPresenciaDistinctConAnadido.AsEnumerable().OrderBy(Function(r) CStr(r("IDOperario")).ToLower).ThenBy(Function(r) r("Fecha")).CopyToDataTable()
        End If

        Return dtPresenciaDistinctConAnadido

    End Function

    ''' <summary>
    ''' Returns the calendar rows that have a shift type for each operator/date pair in the input,
    ''' built as an OR of per-pair filters combined with a not-null IDTipoTurno condition.
    ''' </summary>
    <Task()> Public Shared Function GetTurnosCalendario(ByVal operarioFechas As DataTable, ByVal services As ServiceProvider) As DataTable

        ' Obtenemos las lineas del calendario con turno de los operarios en sus fechas
        Dim fOperariosFechas As New Filter(FilterUnionOperator.Or)

        For Each rowOperarioFecha As DataRow In operarioFechas.Rows
            Dim fOperarioFecha As New Filter
            fOperarioFecha.Add("IDOperario", FilterOperator.Equal, rowOperarioFecha("IDOperario"), FilterType.String)
            fOperarioFecha.Add("Fecha", FilterOperator.Equal, rowOperarioFecha("Fecha"), FilterType.Date)
            fOperariosFechas.Add(fOperarioFecha)
        Next

        Dim fTurnos As New Filter
        fTurnos.Add(New IsNullFilterItem("IDTipoTurno", False))
        fTurnos.Add(fOperariosFechas)

        Return New CalendarioOperario().Filter(fTurnos, Nothing, Nothing)

    End Function

    ''' <summary>
    ''' Fetches the punches for all operator/date pairs with one query against
    ''' vCIControlPresenciaDetalle, then groups them in memory per pair. A pair with no punches,
    ''' such as a neighbour day with no activity, yields no result row.
    ''' </summary>
    <Task()> Public Shared Sub TratarDedicacion(ByVal data As DataTratarDedicacion, ByVal services As ServiceProvider)

        ' Obtenemos los fichajes reales (entradas y salidas) de los operarios en sus fechas
        ' y calculamos la dedicacion por cada operario y fecha
        If Not data.dtOperarios Is Nothing AndAlso _
            data.dtOperarios.Rows.Count > 0 Then

            Dim fFichajes As New Filter(FilterUnionOperator.Or)

            For Each rowOperario As DataRow In data.dtOperarios.Rows
                Dim fOperarioFecha As New Filter
                fOperarioFecha.Add(New StringFilterItem("IDOperario", rowOperario("IDOperario")))
                fOperarioFecha.Add(New DateFilterItem("Fecha", rowOperario("Fecha")))
                fFichajes.Add(fOperarioFecha)
            Next

            Dim dtFichaje As DataTable = New BE.DataEngine().Filter("vCIControlPresenciaDetalle", fFichajes, Nothing, Nothing, False, False)

            If Not dtFichaje Is Nothing AndAlso dtFichaje.Rows.Count > 0 Then

                For Each rowOperario As DataRow In data.dtOperarios.Rows

                    ' Chronological order matters because TratarDetallePartes pairs entries and
                    ' exits strictly in the order it receives them.
                    Dim drsFichajes As List(Of DataRow) = dtFichaje.AsEnumerable().Where(Function(r) CStr(r("IDOperario")).Equals(CStr(rowOperario("IDOperario")), StringComparison.OrdinalIgnoreCase) AndAlso r("Fecha") = rowOperario("Fecha")).OrderBy(Function(r) r("Fecha")).ThenBy(Function(r) r("Hora")).ToList()

                    If drsFichajes.Count > 0 Then
                        Dim dataDetalle As New DataTratarDetallePartes
                        dataDetalle.dtDedicacion = data.dtDedicacion
                        dataDetalle.dtOperarios = drsFichajes.CopyToDataTable()
                        dataDetalle.IDOperario = CStr(rowOperario("IDOperario"))
                        dataDetalle.DescOperario = CStr(rowOperario("DescOperario"))
                        dataDetalle.Fecha = CDate(rowOperario("Fecha"))
                        If Length(rowOperario("IDTipoTurno")) > 0 Then dataDetalle.IDTipoTurno = CStr(rowOperario("IDTipoTurno"))
                        ProcessServer.ExecuteTask(Of DataTratarDetallePartes)(AddressOf TratarDetallePartes, dataDetalle, services)
                    End If

                Next

            End If

        End If

    End Sub

    ''' <summary>
    ''' Handles one operator's days one query at a time. On a day with an overnight shift, punches
    ''' are selected by the shift's time window rather than by date. On other days, punches
    ''' belonging to the end of the previous day's overnight shift are excluded.
    ''' </summary>
    <Task()> Public Shared Sub TratarDedicacionTurnoCambioDia(ByVal data As DataTratarDedicacion, ByVal services As ServiceProvider)

        ' Obtenemos los fichajes reales de un operario teniendo en cuenta los turnos con cambio de dia
        ' y calculamos la dedicacion por cada operario y fecha
        Dim de As New BE.DataEngine

        If Not data.dtOperarios Is Nothing AndAlso _
            data.dtOperarios.Rows.Count > 0 Then

            For Each rowOperario As DataRow In data.dtOperarios.Rows

                Dim fFichaje As New Filter
                fFichaje.Add(New StringFilterItem("IDOperario", rowOperario("IDOperario")))
                fFichaje.Add(New DateFilterItem("Fecha", rowOperario("Fecha")))

                Dim filtrarPorFecha As Boolean = True

                ' Si el turno del dia tiene cambio de dia filtramos por el horario del turno
                If Length(rowOperario("IDTipoTurno")) > 0 Then
                    Dim turnoPeriodo As New DataGetTurnoPeriodo(CStr(rowOperario("IDTipoTurno")), CDate(rowOperario("Fecha")))
                    Dim turnoFechas As DataGetTurnoFechas = ProcessServer.ExecuteTask(Of DataGetTurnoPeriodo, DataGetTurnoFechas)(AddressOf GetTurnoFechas, turnoPeriodo, services)

                    If Not (turnoFechas.fechaInicio = Nothing OrElse _
                        turnoFechas.fechaFin = Nothing OrElse _
                        turnoFechas.fechaInicio.Day = turnoFechas.fechaFin.Day) Then

                        ' The date condition is removed, so punches on both calendar days fall
                        ' inside the window. Both bounds are inclusive and exact, so a punch
                        ' before the shift start or after its end is left out.
                        fFichaje.Clear()
                        fFichaje.Add(New StringFilterItem("IDOperario", rowOperario("IDOperario")))
                        fFichaje.Add(New DateFilterItem("Hora", FilterOperator.GreaterThanOrEqual, turnoFechas.fechaInicio))
                        fFichaje.Add(New DateFilterItem("Hora", FilterOperator.LessThanOrEqual, turnoFechas.fechaFin))
                        filtrarPorFecha = False
                    End If
                End If

                ' Si el turno del dia anterior tiene cambio de dia descartamos los fichajes de su salida
                If filtrarPorFecha Then
                    ' The previous day is searched only among this operator's rows, so its shift
                    ' is seen only when that day is in the table, for example as a neighbour day
                    ' added by GetFechasOperario.
                    Dim rowAnterior As DataRow = data.dtOperarios.AsEnumerable().Where(Function(r) r("Fecha") = CDate(rowOperario("Fecha")).AddDays(-1)).FirstOrDefault()

                    If Not rowAnterior Is Nothing Then
                        If Length(rowAnterior("IDTipoTurno")) > 0 Then
                            Dim turnoPeriodoAnterior As New DataGetTurnoPeriodo(CStr(rowAnterior("IDTipoTurno")), CDate(rowOperario("Fecha")).AddDays(-1))
                            Dim turnoFechasAnterior As DataGetTurnoFechas = ProcessServer.ExecuteTask(Of DataGetTurnoPeriodo, DataGetTurnoFechas)(AddressOf GetTurnoFechas, turnoPeriodoAnterior, services)

                            If Not (turnoFechasAnterior.fechaInicio = Nothing OrElse _
                                turnoFechasAnterior.fechaFin = Nothing OrElse _
                                turnoFechasAnterior.fechaInicio.Day = turnoFechasAnterior.fechaFin.Day) Then
                                ' Punches on this date before the end of yesterday's overnight
                                ' shift already belong to that shift. Example: if yesterday's
                                ' shift ends at 06:00 today, only today's punches from 06:00 on
                                ' are kept.
                                fFichaje.Add(New DateFilterItem("Hora", FilterOperator.GreaterThanOrEqual, turnoFechasAnterior.fechaFin))
                            End If
                        End If
                    End If
                End If

                ' Sorted by Fecha and Hora, so punches spanning two dates reach
                ' TratarDetallePartes in time order.
                Dim dtFichaje As DataTable = de.Filter("vCIControlPresenciaDetalle", fFichaje, Nothing, "Fecha, Hora", False, False)

                If dtFichaje.Rows.Count > 0 Then
                    Dim dataDetalle As New DataTratarDetallePartes
                    dataDetalle.dtDedicacion = data.dtDedicacion
                    dataDetalle.dtOperarios = dtFichaje
                    dataDetalle.IDOperario = CStr(rowOperario("IDOperario"))
                    dataDetalle.DescOperario = CStr(rowOperario("DescOperario"))
                    dataDetalle.Fecha = CDate(rowOperario("Fecha"))
                    If Length(rowOperario("IDTipoTurno")) > 0 Then dataDetalle.IDTipoTurno = CStr(rowOperario("IDTipoTurno"))
                    ProcessServer.ExecuteTask(Of DataTratarDetallePartes)(AddressOf TratarDetallePartes, dataDetalle, services)
                End If

            Next

        End If

    End Sub

    ''' <summary>
    ''' Walks one day's punches as a small state machine. dtFechaEntrada is the open span start,
    ''' strAusencia the reason of an open absence, and the flags say how the next closed span is
    ''' counted. Worked example: in 08:00, out 12:00 with a reason, in 13:00, out 17:00 gives 4
    ''' worked hours, a 1-hour absence from 12:00 to 13:00, and 4 more worked hours, for 8 worked
    ''' and 1 absent.
    ''' </summary>
    <Task()> Public Shared Sub TratarDetallePartes(ByVal data As DataTratarDetallePartes, ByVal services As ServiceProvider)

        ' Obtenemos los fichajes reales de un operario en una fecha y
        ' obtenemos el total de horas trabajadas y de ausencia

        Dim esAusencia, inicioAusencia, esComputable, reiniciarEntrada As Boolean
        Dim drNueva As DataRow
        Dim dtFechaEntrada, dtFechaSalida As Date
        Dim strAusencia As String = String.Empty

        drNueva = data.dtDedicacion.NewRow
        drNueva("IDOperario") = data.IDOperario
        drNueva("DescOperario") = data.DescOperario
        drNueva("Fecha") = data.Fecha

        drNueva("HorasTrabajadas") = 0
        drNueva("HorasAusencia") = 0
        drNueva("HorasCalendario") = 0
        drNueva("HorasAusenciaComputables") = 0
        drNueva("HorasAusenciaNoComputables") = 0
        drNueva("DiferenciaHoras") = 0

        'Por cada parte del operario
        For Each row As DataRow In data.dtOperarios.Rows

            ' An entry opens a span only when none is open. A reason on the entry row, as written
            ' by SaveDataParte for a retroactive absence, makes the span an absence.
            If row("Entrada") AndAlso dtFechaEntrada = Nothing Then
                ' Entrada
                dtFechaEntrada = CDate(row("Hora"))

                If Length(row("MotivoAusencia")) > 0 Then
                    strAusencia = CStr(row("MotivoAusencia"))
                End If

                dtFechaSalida = Nothing

            ElseIf Not row("Entrada") Then
                ' An exit while an absence is open closes that absence. Whether it is computable
                ' comes from the Computable column of this exit row, with null read as not
                ' computable.
                If Length(strAusencia) > 0 Then
                    ' Fin de una ausencia
                    dtFechaSalida = CDate(row("Hora"))
                    strAusencia = String.Empty
                    esAusencia = True
                    esComputable = CBool(Nz(row("Computable"), 0))

                ElseIf Length(row("MotivoAusencia")) > 0 Then
                    ' Salida por una ausencia
                    strAusencia = CStr(row("MotivoAusencia"))
                    ' An exit with a reason closes the current work span at this time, and
                    ' inicioAusencia then reopens a span from the same time as an absence.
                    dtFechaSalida = CDate(row("Hora"))
                    inicioAusencia = True
                    esComputable = CBool(Nz(row("Computable"), 0))

                Else
                    ' Salida
                    dtFechaSalida = CDate(row("Hora"))
                End If
            Else
                ' An entry while a span is already open. With no absence open, the earlier entry
                ' is dropped and the span restarts here. With an absence open, this entry closes
                ' the absence, and reiniciarEntrada makes it also start the next work span.
                If Length(strAusencia) = 0 Then
                    ' Entrada -> Entrada
                    dtFechaEntrada = CDate(row("Hora"))
                    esAusencia = False
                    dtFechaSalida = Nothing
                Else
                    ' Entrada tras una ausencia
                    dtFechaSalida = CDate(row("Hora"))
                    strAusencia = String.Empty
                    esAusencia = True
                    reiniciarEntrada = True
                End If

            End If

            ' A span is counted only when an exit time is set. Entries without a later exit add
            ' nothing.
            If Not dtFechaSalida = Nothing Then
                Dim parametroHoras As New dataTratarHoras(dtFechaEntrada, dtFechaSalida)

                If esAusencia Then
                    'Sumamos a las horas de Ausencia
                    drNueva("HorasAusencia") = ProcessServer.ExecuteTask(Of dataTratarHoras, Double)(AddressOf TratarHoras, parametroHoras, services)
                    If esComputable Then
                        drNueva("HorasAusenciaComputables") += ProcessServer.ExecuteTask(Of dataTratarHoras, Double)(AddressOf TratarHoras, parametroHoras, services)
                        dtFechaEntrada = Nothing
                    Else
                        drNueva("HorasAusenciaNoComputables") += ProcessServer.ExecuteTask(Of dataTratarHoras, Double)(AddressOf TratarHoras, parametroHoras, services)
                        dtFechaEntrada = Nothing
                    End If

                    ' The entry that ended the absence becomes the start of the next work span.
                    If reiniciarEntrada Then
                        dtFechaEntrada = CDate(row("Hora"))
                        reiniciarEntrada = False
                    End If

                    esAusencia = False
                    inicioAusencia = False
                    esComputable = False
                Else
                    'Sumamos a las horas Trabajadas
                    drNueva("HorasTrabajadas") += ProcessServer.ExecuteTask(Of dataTratarHoras, Double)(AddressOf TratarHoras, parametroHoras, services)
                    dtFechaEntrada = Nothing
                End If

                ' After a work span closed by an exit with a reason, the exit time becomes the
                ' start of the absence span that the next entry or exit will close.
                If inicioAusencia Then
                    dtFechaEntrada = dtFechaSalida
                    If Length(row("MotivoAusencia")) > 0 Then strAusencia = CStr(row("MotivoAusencia"))
                End If
            End If

        Next

        ' Math.Round with two digits uses the default to-even rounding for midpoints.
        drNueva("HorasTrabajadas") = Math.Round(drNueva("HorasTrabajadas"), 2)
        drNueva("HorasAusenciaComputables") = Math.Round(drNueva("HorasAusenciaComputables"), 2)
        drNueva("HorasAusenciaNoComputables") = Math.Round(drNueva("HorasAusenciaNoComputables"), 2)
        ' Total absence is the sum of the two already rounded parts, so it always matches them
        ' exactly.
        drNueva("HorasAusencia") = drNueva("HorasAusenciaComputables") + drNueva("HorasAusenciaNoComputables")

        ' Obtenemos las horas de calendario para el tipo de turno del Operario en la fecha
        drNueva("HorasCalendario") = ProcessServer.ExecuteTask(Of String, Double)(AddressOf GetHorasCalendario, data.IDTipoTurno, services)

        'Calculamos la diferencia de horas trabajadas - horas de calendario
        drNueva("DiferenciaHoras") = drNueva("HorasTrabajadas") + drNueva("HorasAusenciaComputables") - drNueva("HorasCalendario")

        ' One row is appended per call, even when no span closed; such a row has zero worked and
        ' absence hours but still shows the calendar hours and a negative difference. Example: 7.5
        ' worked plus 0.5 computable against 8 calendar hours gives a difference of 0.
        data.dtDedicacion.Rows.Add(drNueva)

    End Sub

    ''' <summary>
    ''' Calendar hours are the Duracion cached for the shift type by LoadTurnosInfo. An empty shift
    ''' type, or one missing from the cache, falls off the end of the function and returns 0.
    ''' </summary>
    <Task()> Public Shared Function GetHorasCalendario(ByVal idTipoTurno As String, ByVal services As ServiceProvider) As Double
        If Length(idTipoTurno) > 0 Then

            Dim info As DataTurnoInfo = Nothing
            Dim turnosInfo As DataTurnosInfo = services.GetService(Of DataTurnosInfo)()

            If turnosInfo.turnoInfo.TryGetValue(idTipoTurno, info) Then

                Return info.Duracion

            End If
        End If
    End Function

    ''' <summary>
    ''' Start and end of one span for TratarHoras; only their hour and minute are used.
    ''' </summary>
    <Serializable()> _
    Public Class dataTratarHoras
        Public HoraInicio As DateTime
        Public HoraFin As DateTime

        Public Sub New(ByVal HoraInicio As DateTime, ByVal HoraFin As DateTime)
            Me.HoraInicio = HoraInicio
            Me.HoraFin = HoraFin

        End Sub
    End Class

    ''' <summary>
    ''' Computes span length from the clock times only. Both times are placed on today's date with
    ''' seconds dropped, and an end earlier than the start is moved to the next day. Example: 22:30
    ''' to 06:15 gives 7.75 hours; equal times give 0, so a span can never exceed 24 hours.
    ''' </summary>
    <Task()> Public Shared Function TratarHoras(ByVal data As dataTratarHoras, ByVal services As ServiceProvider) As Double
        Dim Segundos As Double
        Dim FechaHoraDesde As New DateTime(Today.Year, Today.Month, Today.Day, data.HoraInicio.Hour, data.HoraInicio.Minute, 0)
        Dim FechaHoraHasta As New DateTime(Today.Year, Today.Month, Today.Day, data.HoraFin.Hour, data.HoraFin.Minute, 0)

        ' Si la hora de la salida es mas pequeña que la de la entrada entonces 
        ' dia siguiente, solo sumamos 1 dia
        If FechaHoraDesde > FechaHoraHasta Then FechaHoraHasta = FechaHoraHasta.AddDays(1)

        ' Seconds divided by 3600 give fractional hours; the end is never before the start after
        ' the adjustment, so Abs does not change the value.
        Segundos = DateDiff(DateInterval.Second, FechaHoraDesde, FechaHoraHasta)

        Return (Math.Abs(Segundos / 3600))

    End Function

    ''' <summary>
    ''' Operator and day to look up in GetTurnoOperarioDia, with optional preloaded calendar rows
    ''' that replace the per-call database query.
    ''' </summary>
    <Serializable()> _
    Public Class DataOperarioFecha
        Public idOperario As String
        Public fecha As DateTime
        ''' <summary>
        ''' When given, it must cover the requested operator and date, because a missing match
        ''' returns no shift instead of falling back to the database.
        ''' </summary>
        Public turnosCalendario As DataTable

        Public Sub New(ByVal idOperario As String, ByVal fecha As DateTime, Optional ByVal turnosCalendario As DataTable = Nothing)
            Me.idOperario = idOperario
            Me.fecha = fecha
            Me.turnosCalendario = turnosCalendario

        End Sub
    End Class

    ''' <summary>
    ''' Shift type and day passed to GetTurnoFechas to obtain the concrete start and end of that
    ''' shift on that day.
    ''' </summary>
    <Serializable()> _
    Public Class DataGetTurnoPeriodo
        Public idTipoTurno As String
        Public fecha As DateTime

        Public Sub New(ByVal idTipoTurno As String, ByVal fecha As DateTime)
            Me.idTipoTurno = idTipoTurno
            Me.fecha = fecha
        End Sub
    End Class

    ''' <summary>
    ''' Concrete start and end of a shift on a day. Callers treat a default value in either field as
    ''' "no shift times" and compare the day numbers to detect a midnight crossing.
    ''' </summary>
    <Serializable()> _
    Public Class DataGetTurnoFechas
        Public fechaInicio As DateTime
        Public fechaFin As DateTime
    End Class

    ''' <summary>
    ''' Returns the shift type in the operator's calendar for the day. It matches the preloaded rows
    ''' by operator (ignoring case) and date when they are given, and otherwise queries
    ''' CalendarioOperario by primary key. An empty operator or a default date skips the lookup and
    ''' returns an empty string.
    ''' </summary>
    <Task()> Public Shared Function GetTurnoOperarioDia(ByVal data As DataOperarioFecha, ByVal services As ServiceProvider) As String
        Dim IDTipoTurnoDescanso As String = String.Empty

        If Length(data.idOperario) > 0 AndAlso data.fecha <> Nothing Then

            'Si se proporciona los turnos se buscara por el
            If Not data.turnosCalendario Is Nothing AndAlso data.turnosCalendario.Rows.Count > 0 Then
                With data.turnosCalendario.AsEnumerable
                    ' FirstOrDefault returns Nothing when no row matches; callers test the result
                    ' with Length.
                    IDTipoTurnoDescanso = .Where(Function(r) CStr(r("IDOperario")).Equals(data.idOperario, StringComparison.OrdinalIgnoreCase) AndAlso r("Fecha") = data.fecha).Select(Function(r) CStr(r("IDTipoTurno"))).FirstOrDefault()
                End With
            Else
                'Sino se proporciona los turnos del Operario se consulta por cada vez que se invoque
                With CreateBusinessObject("CalendarioOperario")
                    Dim dtOperario As DataTable = .SelOnPrimaryKey(data.idOperario, data.fecha)
                    If dtOperario.Rows.Count > 0 AndAlso Length(dtOperario.Rows(0)("IDTipoTurno")) > 0 Then
                        IDTipoTurnoDescanso = CStr(dtOperario.Rows(0)("IDTipoTurno"))
                    End If
                End With
            End If
        End If

        Return IDTipoTurnoDescanso
    End Function

    ''' <summary>
    ''' Returns the shift's lines from the cache filled by LoadTurnosInfo, or queries TipoTurnoLinea
    ''' when the shift is not cached. The query result is not added to the cache, so repeated misses
    ''' query again.
    ''' </summary>
    <Task()> Public Shared Function GetTipoTurnoLinea(ByVal idTipoTurno As String, ByVal services As ServiceProvider) As DataTable

        Dim dtTurnoLinea As DataTable = Nothing
        Dim info As DataTurnoInfo = Nothing
        Dim turnosInfo As DataTurnosInfo = services.GetService(Of DataTurnosInfo)()

        'Se consulta en la cache de turnos
        If turnosInfo.turnoInfo.TryGetValue(idTipoTurno, info) Then

            dtTurnoLinea = info.TurnoLineas

        Else
            'Sino esta en la cache se consulta
            With CreateBusinessObject("TipoTurnoLinea")

                dtTurnoLinea = .Filter(New StringFilterItem("IDTipoTurno", idTipoTurno), Nothing, Nothing)
            End With
        End If

        Return dtTurnoLinea
    End Function


#End Region
#Region "Recalcular Dedicacion"
    ''' <summary>
    ''' Rebuilds the Entrada flags of stored punches for each operator/date in the period. It
    ''' selects punches with the same window rules as TratarDedicacionTurnoCambioDia, then marks
    ''' them alternately entry and exit in time order and saves each day's rows. Both dates are
    ''' required.
    ''' </summary>
    <Task()> Public Shared Sub RecalcularPartes(ByVal data As DataGetDedicacion, ByVal services As ServiceProvider)

        'Recalcula las entradas y salidas de los partes de los Operarios en el periodo indicado
        Dim dtPeriodos, dtEntrada As DataTable

        If (Not data.FechaDesde Is Nothing AndAlso Not data.FechaHasta Is Nothing) Then

            dtPeriodos = ProcessServer.ExecuteTask(Of DataGetDedicacion, DataTable)(AddressOf GetFechasOperario, data, services)

            If dtPeriodos.Rows.Count > 0 Then

                Dim fTurnos As New Filter()
                If Length(data.IDOperario) > 0 Then
                    fTurnos.Add(New StringFilterItem("IDOperario", data.IDOperario))
                End If
                ' The calendar is read once, between the first and last dates of the sorted
                ' periods, and handed to GetTurnoOperarioDia so that the loop does not query per
                ' day.
                fTurnos.Add(New DateFilterItem("Fecha", FilterOperator.GreaterThanOrEqual, dtPeriodos.Rows(0).Item("Fecha")))
                fTurnos.Add(New DateFilterItem("Fecha", FilterOperator.LessThanOrEqual, dtPeriodos.Rows(dtPeriodos.Rows.Count - 1).Item("Fecha")))
                fTurnos.Add(New IsNullFilterItem("IDTipoTurno", False))

                Dim dtCalendarioOperario As DataTable = New CalendarioOperario().Filter(fTurnos, "IDOperario, Fecha", Nothing)

                Dim bo As New ControlPresencia

                For Each rowPeriodo As DataRow In dtPeriodos.Rows

                    ' Stays True while the punches are selected by date; it becomes False once an
                    ' overnight-shift window replaces the date condition.
                    Dim servidorHoras As Boolean = True
                    'Cargamos el rango de horas trabajadas por el Operario en un día
                    Dim fHoras As New Filter
                    fHoras.Add(New StringFilterItem("IDOperario", rowPeriodo("IDOperario")))
                    fHoras.Add(New DateFilterItem("Fecha", rowPeriodo("Fecha")))

                    Dim operarioFecha As New DataOperarioFecha(CStr(rowPeriodo("IDOperario")), CDate(rowPeriodo("Fecha")), dtCalendarioOperario)
                    Dim IDTipoTurnoDescanso As String = ProcessServer.ExecuteTask(Of DataOperarioFecha, String)(AddressOf GetTurnoOperarioDia, operarioFecha, services)

                    ' Si el turno del dia tiene cambio de dia filtramos por el horario del turno
                    If Length(IDTipoTurnoDescanso) > 0 Then
                        Dim turnoPeriodo As New DataGetTurnoPeriodo(IDTipoTurnoDescanso, CDate(rowPeriodo("Fecha")))
                        Dim turnoFechas As DataGetTurnoFechas = ProcessServer.ExecuteTask(Of DataGetTurnoPeriodo, DataGetTurnoFechas)(AddressOf GetTurnoFechas, turnoPeriodo, services)
                        If Not (turnoFechas.fechaInicio = Nothing OrElse _
                         turnoFechas.fechaFin = Nothing OrElse _
                         turnoFechas.fechaInicio.Day = turnoFechas.fechaFin.Day) Then
                            fHoras.Clear()
                            fHoras.Add(New StringFilterItem("IDOperario", rowPeriodo("IDOperario")))
                            fHoras.Add(New DateFilterItem("Hora", FilterOperator.GreaterThanOrEqual, turnoFechas.fechaInicio))
                            fHoras.Add(New DateFilterItem("Hora", FilterOperator.LessThanOrEqual, turnoFechas.fechaFin))
                            servidorHoras = False
                        End If

                    End If

                    ' Si el turno del dia anterior tiene cambio de dia descartamos los fichajes de su salida
                    If servidorHoras Then
                        ' The previous day's shift is taken from the same preloaded calendar, so a
                        ' previous day outside the loaded range finds no shift.
                        operarioFecha = New DataOperarioFecha(CStr(rowPeriodo("IDOperario")), CDate(rowPeriodo("Fecha")).AddDays(-1), dtCalendarioOperario)
                        IDTipoTurnoDescanso = ProcessServer.ExecuteTask(Of DataOperarioFecha, String)(AddressOf GetTurnoOperarioDia, operarioFecha, services)
                        If Length(IDTipoTurnoDescanso) > 0 Then
                            Dim turnoPeriodoAnterior As New DataGetTurnoPeriodo(IDTipoTurnoDescanso, CDate(rowPeriodo("Fecha")).AddDays(-1))
                            Dim turnoFechasAnterior As DataGetTurnoFechas = ProcessServer.ExecuteTask(Of DataGetTurnoPeriodo, DataGetTurnoFechas)(AddressOf GetTurnoFechas, turnoPeriodoAnterior, services)
                            If Not (turnoFechasAnterior.fechaInicio = Nothing OrElse _
                             turnoFechasAnterior.fechaFin = Nothing OrElse _
                             turnoFechasAnterior.fechaInicio.Day = turnoFechasAnterior.fechaFin.Day) Then
                                ' Punches up to the end of yesterday's overnight shift are left to
                                ' that shift's day.
                                fHoras.Add(New DateFilterItem("Hora", FilterOperator.GreaterThanOrEqual, turnoFechasAnterior.fechaFin))
                            End If
                        End If
                    End If

                    ' Ordered by Fecha and then Hora, so the alternation below follows time order
                    ' even when the window spans two dates.
                    dtEntrada = bo.Filter(fHoras, "IDOperario, Fecha, Hora", Nothing)

                    If dtEntrada.Rows.Count > 0 Then
                        Dim intContador As Integer = 0

                        For Each rowEntrada As DataRow In dtEntrada.Rows
                            intContador += 1
                            ' The first, third and fifth rows become entries and the rest exits.
                            ' Example: four punches become True, False, True, False; an odd count
                            ' leaves the last one as an entry.
                            rowEntrada("Entrada") = ((intContador Mod 2) = 0) = False
                        Next
                        ' Each day's rows are saved separately, right after their flags are
                        ' rewritten.
                        BusinessHelper.UpdateTable(dtEntrada)

                    End If

                Next

            End If

        Else

            ' Without both dates nothing is recalculated.
            ApplicationService.GenerateError("No se ha indicado el periodo que se desea recalcular.")

        End If

    End Sub

#End Region
#Region "Turnos"

    <Task()> Public Shared Sub LoadTurnosInfo(ByVal fTurnos As Filter, ByVal services As ServiceProvider)
        Dim bo As BusinessHelper = BusinessHelper.CreateBusinessObject("TipoTurnoLinea")

        'Cargamos las lineas de los turnos
        Dim dtTurnos As DataTable = bo.Filter(fTurnos, "IDTipoTurno, Inicio", Nothing)


        ' Rellenamos un objeto con la informacion de los turnos
        If dtTurnos.Rows.Count > 0 Then

            Dim IDTurnoActual As String = String.Empty
            Dim fechaInicioTurno, fechaInicio, fechaFin As DateTime
            Dim pos, Count As Integer
            Dim turnosInfo As DataTurnosInfo = services.GetService(Of DataTurnosInfo)()

            For Each rowLinea As DataRow In dtTurnos.Rows

                ' With Option Compare Text this change test ignores case, consistent with the
                ' OrdinalIgnoreCase count below.
                If IDTurnoActual <> rowLinea("IDTipoTurno") Then

                    IDTurnoActual = CStr(rowLinea("IDTipoTurno"))
                    'Ponemos fecha actual para poder comparar las fechas de inicio y fin y saber si se salta el día actual
                    fechaInicioTurno = New Date(Today.Year, Today.Month, Today.Day, CDate(rowLinea("Inicio")).Hour, CDate(rowLinea("Inicio")).Minute, 0)
                    fechaInicio = fechaInicioTurno
                    fechaFin = New Date(Today.Year, Today.Month, Today.Day, CDate(rowLinea("Fin")).Hour, CDate(rowLinea("Fin")).Minute, 0)
                    pos = 1
                    ' Guardamos la cantidad de lineas del turno
                    Count = dtTurnos.AsEnumerable.Where(Function(r) CStr(r("IDTipoTurno")).Equals(IDTurnoActual, StringComparison.OrdinalIgnoreCase)).Count()

                Else
                    ' Calculamos la fecha de inicio y fecha fin
                    fechaInicio = New Date(fechaFin.Year, fechaFin.Month, fechaFin.Day, CDate(rowLinea("Inicio")).Hour, CDate(rowLinea("Inicio")).Minute, 0)
                    ' Later lines start on the date where the previous line ended, so once a line
                    ' crosses midnight every following line stays on the next day.
                    fechaFin = New Date(fechaFin.Year, fechaFin.Month, fechaFin.Day, CDate(rowLinea("Fin")).Hour, CDate(rowLinea("Fin")).Minute, 0)

                End If

                ' A line that ends before it starts crosses midnight, so its end moves to the next
                ' day.
                If fechaInicio > fechaFin Then fechaFin = fechaFin.AddDays(1)

                ' Si es la última línea del turno, metemos la informacion del turno en el objeto
                If pos = Count Then

                    ' The entry is written only when the last line of the shift has been
                    ' processed, once start, end and the midnight flag are complete.
                    Dim dataTurno As DataTurnoInfo = Nothing

                    ' An existing cache entry is never replaced, so loading twice on the same
                    ' provider keeps the first data.
                    If Not turnosInfo.turnoInfo.TryGetValue(IDTurnoActual, dataTurno) Then

                        dataTurno = New DataTurnoInfo()
                        dataTurno.IdTipoTurno = IDTurnoActual
                        dataTurno.FechaInicio = fechaInicioTurno
                        dataTurno.FechaFin = fechaFin
                        dataTurno.HayCambioDia = False
                        ' Only day numbers are compared, which still detects a crossing at month
                        ' end, where 31 and 1 differ.
                        If Not fechaInicioTurno.Day = fechaFin.Day Then dataTurno.HayCambioDia = True
                        ' The late-bound = here also ignores case under Option Compare Text, so
                        ' all lines of the shift are summed and copied.
                        dataTurno.Duracion = dtTurnos.AsEnumerable.Where(Function(r) r("IDTipoTurno") = IDTurnoActual).Sum(Function(r) CDbl(r("Duracion")))
                        dataTurno.TurnoLineas = dtTurnos.AsEnumerable.Where(Function(r) r("IDTipoTurno") = IDTurnoActual).CopyToDataTable()

                        turnosInfo.turnoInfo.Add(IDTurnoActual, dataTurno)

                    End If
                End If

                ' pos counts lines within the current shift; it is reset to 1 on each shift change
                ' so that pos = Count marks the shift's last line.
                pos += 1

            Next

        End If

    End Sub

    ''' <summary>
    ''' True when any cached shift crosses midnight; before LoadTurnosInfo has run on this provider
    ''' it returns False.
    ''' </summary>
    <Task()> Public Shared Function ExistenTurnosCambioDia(ByVal data As Object, ByVal services As ServiceProvider) As Boolean

        Dim turnosInfo As DataTurnosInfo = services.GetService(Of DataTurnosInfo)()

        Return turnosInfo.turnoInfo.Values.Where(Function(c) c.HayCambioDia).Any()

    End Function

    ''' <summary>
    ''' IDs of the cached midnight-crossing shifts, with the casing they had in TipoTurnoLinea;
    ''' every caller compares them ignoring case.
    ''' </summary>
    <Task()> Public Shared Function GetTurnosCambioDia(ByVal data As Object, ByVal services As ServiceProvider) As List(Of String)

        Dim turnosInfo As DataTurnosInfo = services.GetService(Of DataTurnosInfo)()

        Return turnosInfo.turnoInfo.Values.Where(Function(c) c.HayCambioDia).Select(Function(c) c.IdTipoTurno).ToList()

    End Function

    ''' <summary>
    ''' Collects the distinct, lowercased, non-null shift types of the table and checks them against
    ''' the cached midnight-crossing shifts.
    ''' </summary>
    <Task()> Public Shared Function ExistenTurnosCambioDiaCalendario(ByVal dtTurnosCalendario As DataTable, ByVal services As ServiceProvider) As Boolean

        Dim listaTurnosCalendario As List(Of String)

        listaTurnosCalendario = dtTurnosCalendario.AsEnumerable().Where(Function(r) Not r.IsNull("IDTipoTurno")).Select(Function(r) CStr(r("IDTipoTurno")).ToLower()).Distinct.ToList()

        Return ProcessServer.ExecuteTask(Of List(Of String), Boolean)(AddressOf ExistenTurnosCambioDiaCalendarioOperario, listaTurnosCalendario, services)

    End Function

    ''' <summary>
    ''' True when at least one listed shift type equals a midnight-crossing shift, ignoring case; an
    ''' empty list gives False.
    ''' </summary>
    <Task()> Public Shared Function ExistenTurnosCambioDiaCalendarioOperario(ByVal listaTurnosCalendario As List(Of String), ByVal services As ServiceProvider) As Boolean

        Dim listaTurnosCambioDia As List(Of String) = ProcessServer.ExecuteTask(Of Object, List(Of String))(AddressOf GetTurnosCambioDia, Nothing, services)

        ' Comprueba si al menos se ha dado un turno de un operario con cambio de dia
        Return listaTurnosCalendario.Where(Function(t) listaTurnosCambioDia.Any(Function(s) s.Equals(t, StringComparison.OrdinalIgnoreCase))).Any()

    End Function

#End Region
End Class
