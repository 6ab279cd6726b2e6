' Builds the resource-planning form: it loads operators as rows of the planning control, then
' places planned jobs, tasks and work orders on those rows, and then adds each operator's calendar
' periods. The Params setter fills the filter fields of the three panels from a Hashtable, picks
' the panel to show, and then shows and filters the panels. Loading needs a fixed order. Rows must
' exist before items and periods can find their row index. FMin, the earliest planned start, must
' be computed by the three item loaders before it is passed to the calendar query. Option Compare
' Text makes string comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.PlanificadorRecursos
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Localization
Imports Cyrinex.Expertis.Application.ERP.CFDisplay.MonthCalendar
Imports Cyrinex.Expertis.Application.ERP.CFDisplay.Items
Imports Cyrinex.Expertis.Application.ERP.CFDisplay.Events
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports System.Collections
Imports System.Data
Imports Janus.Windows.GridEX
Imports Janus.Windows.UI.Dock
Imports Cyrinex.Expertis.Application.Common
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.PlanificadorRecursos.Planificador

Partial Public Class Planificador
    Inherits System.Windows.Forms.Form

#Region " Propiedades Públicas "

    ''' <summary>
    ''' Only the setter does work, and only for a non-null table. Each known key copies its value
    ''' into the matching filter controls of the Trabajos, Tareas and OTs panels, and keys that are
    ''' absent leave those controls as they were. The Trabajos panel is selected first. "IDTarea"
    ''' switches to the Tareas panel and "IDOT" then switches to the OTs panel, so OTs wins when
    ''' both keys are given.
    ''' </summary>
    Public Property Params() As Collections.Hashtable
        Get
            Return mParams
        End Get
        Set(ByVal value As Collections.Hashtable)
            If Not IsNothing(value) Then
                ' Se visualizan los paneles
                uiPanel0.SelectedPanel = uiPanelTrabajos

                If value.ContainsKey("IDObra") Then
                    AdvObraTrabajos.Value = value("IDObra")
                    AdvObraTareas.Value = value("IDObra")
                End If

                If value.ContainsKey("IDTrabajo") Then
                    AdvTrabajoTrabajos.Value = value("IDTrabajo")
                    AdvTrabajoTareas.Value = value("IDTrabajo")
                End If

                If value.ContainsKey("IDTarea") Then
                    advIDTarea.Value = value("IDTarea")

                    uiPanel0.SelectedPanel = uiPanelTareas
                End If

                ' The oficio is copied into all three panels and turns on each panel's operator
                ' filter, but only when the value is non-empty. An empty oficio leaves the
                ' checkboxes as they were.
                If value.ContainsKey("IDOficio") AndAlso Length(value("IDOficio")) > 0 Then
                    AdvOficioTrabajos.Text = value("IDOficio")
                    chkFiltrarOperariosTrabajos.Checked = True
                    AdvOficioTareas.Text = value("IDOficio")
                    chkFiltrarOperariosTareas.Checked = True
                    AdvOficioOTs.Text = value("IDOficio")
                    chkFiltrarOperariosOTs.Checked = True
                End If

                ' The operator filter is set only on the Trabajos and Tareas panels, and only when
                ' the value is non-empty.
                If value.ContainsKey("IDOperario") AndAlso Length(value("IDOperario")) > 0 Then
                    AdvOperarioTrabajos.Text = value("IDOperario")
                    AdvOperarioTareas.Text = value("IDOperario")
                End If

                If value.ContainsKey("IDOT") Then
                    advIDOT.Value = value("IDOT")

                    uiPanel0.SelectedPanel = uiPanelOTs
                End If
                ' Una vez cargados los datos de filtro, se ponen los paneles y se filtra
                VerPaneles()
                ' VerPaneles runs before FiltrarPaneles, so filtering works on panels whose
                ' visibility is already set from the new filter values.
                FiltrarPaneles()
            End If
        End Set
    End Property

#End Region

#Region " Eventos del formulario "
    ''' <summary>
    ''' Painting is off while rows, items and periods are added, so the control is drawn once at the
    ''' end rather than after every addition.
    ''' </summary>
    Private Sub Planificador_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Configuración del CFControl
        Me.Inicialize()

        ' Carga de datos planificados
        Me.CFControl1.CanPaint = False

        Me.LoadFormatos()
        ' Operators must load before the planned data, because each item finds its row through
        ' GetRowIndex. Items whose operator has no row are dropped.
        Me.LoadOperarios()
        Me.LoadDatosPlanificados()
        ' The calendar must load after the planned data, because it queries periods from FMin,
        ' which the item loaders have just lowered to the earliest planned start.
        Me.LoadCalendarioOperarios()

        Me.LoadAddRowActions()
        Me.LoadAddItemActions()
        Me.LoadGridActions()

        Me.CFControl1.CanPaint = True
    End Sub
#End Region

#Region " Métodos privados "

    ''' <summary>
    ''' FMin starts at today, so the calendar query never starts later than today even when nothing
    ''' is planned or every item is in the future.
    ''' </summary>
    Private Sub Inicialize()
        ' FMin se inicializa con la fecha actual. Será modificado con la menor fecha
        FMin = Date.Today
        ' Añadir los comandos
        Me.AddCommands()
        ' Textos del menú
        Me.mnuZoom.TagString = "Zoom"
        ' Imagen del botón
        Me.mnuZoom.Icon = Me.mnuZoomIn.Icon
        ' The Zoom menu borrows the icon and tooltip of the Zoom In entry instead of having its
        ' own.
        Me.mnuZoom.ToolTipText = Me.mnuZoomIn.ToolTipText

        ' Ponemos el panel inferior a false
        Me.uiPanel0.Closed = True
        ' The bottom panel starts closed and not auto-hidden, with a fixed size that is used once
        ' it is opened.
        Me.uiPanel0.AutoHide = False
        Me.uiPanel0.Width() = 802
        Me.uiPanel0.Height = 345
    End Sub

    ''' <summary>
    ''' Each of the three grids gets the shared DateTime formatting with the same flag.
    ''' </summary>
    Private Sub LoadFormatos()
        ' Cargar los formatos predeterminados de los Grids
        GridFormatStyle.CrearFormatos(GridTrabajos, GridFormatStyle.TipoFormato.DateTime, False)
        GridFormatStyle.CrearFormatos(GridTareas, GridFormatStyle.TipoFormato.DateTime, False)
        GridFormatStyle.CrearFormatos(GridOTs, GridFormatStyle.TipoFormato.DateTime, False)
    End Sub

    ''' <summary>
    ''' A separator is added first, so the row action appears apart from any actions already on the
    ''' control's row menu.
    ''' </summary>
    Private Sub LoadAddRowActions()
        ' AddRowAction
        Me.CFControl1.AddSeparator()
        Me.CFControl1.AddRowAction(New RowAction(ABRIROPERARIO, AddressOf VerOperario), "ABRIROPERARIO")
    End Sub

    ''' <summary>
    ''' Each item kind has an open action and a delete action, each under a string key. All six
    ''' actions follow a single separator.
    ''' </summary>
    Private Sub LoadAddItemActions()
        ' AddItemAction

        Me.CFControl1.AddSeparator()
        Me.CFControl1.AddItemAction(New ItemAction(ABRIRTRABAJO, AddressOf AbrirTrabajoPlanif), "ABRIRTRABAJO")
        Me.CFControl1.AddItemAction(New ItemAction(DELETETRABAJO, AddressOf DeleteTrabajoPlanif), "DELETETRABAJO")
        Me.CFControl1.AddItemAction(New ItemAction(ABRIRTAREA, AddressOf AbrirTareaPlanif), "ABRIRTAREA")
        Me.CFControl1.AddItemAction(New ItemAction(DELETETAREA, AddressOf DeleteTareaPlanif), "DELETETAREA")
        Me.CFControl1.AddItemAction(New ItemAction(ABRIROT, AddressOf AbrirOTPlanif), "ABRIROT")
        Me.CFControl1.AddItemAction(New ItemAction(DELETEOT, AddressOf DeleteOTPlanif), "DELETEOT")
    End Sub

    ''' <summary>
    ''' The actions go on each grid's action list with an icon loaded by file name. The Tareas grid
    ''' repeats the project and job actions with its own handlers so they work on that grid's
    ''' current row.
    ''' </summary>
    Private Sub LoadGridActions()
        GridTrabajos.Actions.Add("Ver Proyecto", AddressOf AccionAbrirObra, ExpertisApp.GetIcon("xProyectos.ico", Nothing))
        GridTrabajos.Actions.Add("Ver Trabajo", AddressOf AccionAbrirTrabajo, ExpertisApp.GetIcon("xPrepExpediciones.ico", Nothing))
        GridTareas.Actions.Add("Ver Proyecto", AddressOf AccionAbrirObraTareas, ExpertisApp.GetIcon("xProyectos.ico", Nothing))
        GridTareas.Actions.Add("Ver Trabajo", AddressOf AccionAbrirTrabajoTareas, ExpertisApp.GetIcon("xPrepExpediciones.ico", Nothing))
        GridTareas.Actions.Add("Ver Tarea", AddressOf AccionAbrirTarea, ExpertisApp.GetIcon("xTareas.ico", Nothing))
        GridOTs.Actions.Add("Ver Orden Trabajo", AddressOf AccionAbrirOT, ExpertisApp.GetIcon("xOrdenesFabricacion.ico", Nothing))
    End Sub

    ''' <summary>
    ''' Each operator becomes one row of the planning control. The row's colour and icon text come
    ''' from the operator's oficio, and its visibility comes from the ProgVisible column. If the
    ''' query returns null or no rows, no rows are added.
    ''' </summary>
    Private Sub LoadOperarios()
        ' Los operarios dados de alta
        Dim dtOperarios As DataTable
        dtOperarios = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf DatosPlanificador.GetAllOperarios, Nothing)
        ' Algunos operarios
        Dim dvOperarios As DataView
        Dim drwOperario As DataRowView
        Dim ope As OperarioPlanif
        Dim clrFondo As Color

        If Not dtOperarios Is Nothing AndAlso dtOperarios.Rows.Count > 0 Then
            dvOperarios = New DataView(dtOperarios)
            ' Only the Trabajos panel's oficio filter limits which operators get rows. The Tareas
            ' and OTs checkboxes have no effect here.
            If chkFiltrarOperariosTrabajos.Checked Then
                dvOperarios.RowFilter = "IDOficio= '" & AdvOficioTrabajos.Value & "'"
            End If

            ' Para cada operario crear una fila
            For Each drwOperario In dvOperarios
                ope = New OperarioPlanif(drwOperario.Row)
                If Length(drwOperario("IDOficio")) > 0 Then
                    If Length(drwOperario("Color")) > 0 Then
                        ' The stored colour is a Win32 colour value. FromArgb(255, …) then forces
                        ' full opacity, so the row colour is never translucent.
                        clrFondo = ColorTranslator.FromWin32(drwOperario("Color"))
                        clrFondo = Color.FromArgb(255, clrFondo)
                        ope.Color = clrFondo
                    Else
                        ' With an oficio but no stored colour, the colour comes from fColor keyed
                        ' on the oficio, so operators of one oficio can share a colour.
                        ope.Color = Me.fColor(drwOperario("IDOficio"))
                    End If
                    ope.IconText = ExpertisApp.Traslate("OFICIO") & " " & drwOperario("IDOficio")
                Else
                    ' Operators without an oficio all get the same BurlyWood colour and the
                    ' translated "SIN OFICIO" label.
                    ope.IconText = ExpertisApp.Traslate("SIN OFICIO")
                    ope.Color = Color.BurlyWood
                End If
                ope.Visible = drwOperario("ProgVisible")
                CFControl1.AddRow(ope)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Jobs, tasks and work orders load in turn. Each one can lower FMin and adds items only to
    ''' operator rows that already exist.
    ''' </summary>
    Private Sub LoadDatosPlanificados()
        Me.LoadTrabajos()
        Me.LoadTareas()
        Me.LoadOrdenesTrabajo()
    End Sub

    ''' <summary>
    ''' Each row of the planned-jobs table becomes a TrabajoPlanif on its operator's row. Rows with
    ''' the same IDTrabajoOpe are chained through NextTP in sorted order, so the pieces of one
    ''' planned job are linked to each other.
    ''' </summary>
    Private Sub LoadTrabajos()
        ' Cargar los datos planificados
        Dim dtDatos As DataTable
        dtDatos = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf DatosPlanificador.GetTrabajosPlanificados, Nothing)
        ' Estilo por defecto
        Dim defaultStyle As New ItemStyle(1, Color.Brown)
        ' The same default style is set again by LoadTareas and LoadOrdenesTrabajo, so the last
        ' assignment is the one that stays.
        Me.CFControl1.DefaultItemStyle = defaultStyle
        ' Hay que recuperar los datos del proyecto
        Dim drwDato As DataRow
        Dim dteFin As DateTime                          ' DateTime calculado con la DURACION
        Dim dteFechaSinHora As DateTime                 ' DateTime auxiliar
        Dim item As TrabajoPlanif
        Dim itemAnterior As TrabajoPlanif
        Dim fila As Integer
        Dim idTrabajoOpePrev As Integer
        Dim horaInicio As DateTime
        Dim dataLines() As DataRow
        Dim strDescripcion As String
        Dim ff As Integer

        ' Ordenar por IDTrabajoOpe
        dataLines = dtDatos.Select("", "IDTrabajoOpe")
        ' Sorting by IDTrabajoOpe makes rows of one job consecutive. The chaining below only links
        ' neighbours, so unsorted rows would break a job's chain into fragments.
        For ff = 0 To dataLines.Length - 1
            drwDato = dataLines(ff)
            ' Recuperación del código de fila
            fila = Me.CFControl1.GetRowIndex(drwDato("IDOperario"))

            ' Si es un item diferente al anterior
            If idTrabajoOpePrev <> drwDato("IDTrabajoOpe") Then
                ' se crea el nuevo TrabajoPlanif
                itemAnterior = Nothing
                ' A change of ID clears itemAnterior, so the first piece of each job is not
                ' chained to the last piece of the previous job.
                idTrabajoOpePrev = drwDato("IDTrabajoOpe")
            End If

            horaInicio = drwDato("Hora") ' La Fecha lleva el dato de la hora
            dteFechaSinHora = drwDato("Fecha")
            ' The date part comes from Fecha and the time part from Hora. For example, Fecha on
            ' some day with Hora 08:30 gives 08:30 on that day, and Horas = 2.5 then gives an end
            ' of 11:00 through AddHours.
            dteFechaSinHora = New DateTime(dteFechaSinHora.Year, CType(drwDato("Fecha"), Date).Month, CType(drwDato("Fecha"), Date).Day, horaInicio.Hour, horaInicio.Minute, horaInicio.Second)
            dteFin = dteFechaSinHora.AddHours(drwDato("Horas"))   ' En base a la horaInicio y las horas de la planificación

            strDescripcion = "Proyecto: " & drwDato("NObra") & " - " & drwDato("DescObra") & "" & Chr(13) & Chr(10)
            strDescripcion &= "Trabajo: " & drwDato("CodTrabajo") & " - " & drwDato("DescTrabajo") & "" & Chr(13) & Chr(10)
            strDescripcion &= "Oficio: " & drwDato("DescOficio")

            ' Crear el TrabajoPlanif, lo relacionaremos más adela
            item = New TrabajoPlanif(drwDato("IDOperarioPlan"), drwDato("IDTrabajoOpe"), drwDato("IDOperario"), dteFechaSinHora, dteFin, horaInicio, _
             strDescripcion, drwDato("IDOficio"), drwDato("Horas"))
            ' The constructor fills TPItems, and the last element is the one being configured and
            ' added. Its tooltip text adds the hours rounded to two decimals and the lapse's start
            ' and end to the description.
            item.TPItems(item.TPItems.Length - 1).Text = strDescripcion & Chr(13) & Chr(10) & "Horas asignadas: " & xRound(drwDato("Horas"), 2)
            item.TPItems(item.TPItems.Length - 1).Text &= Chr(13) & Chr(10) & "Hora inicio: " & CType(item.TPItems(item.TPItems.Length - 1), Lapse).StartDate
            item.TPItems(item.TPItems.Length - 1).Text &= Chr(13) & Chr(10) & "Hora fin: " & CType(item.TPItems(item.TPItems.Length - 1), Lapse).EndDate
            ' FechaInicio and FechaFin come from the row as they stand, separate from the computed
            ' lapse start and end.
            item.TPItems(item.TPItems.Length - 1).FechaInicio = drwDato("FechaInicio")
            item.TPItems(item.TPItems.Length - 1).FechaFin = drwDato("FechaFin")
            item.TPItems(item.TPItems.Length - 1).Color = Color.Red
            item.TPItems(item.TPItems.Length - 1).OficioConOperario = drwDato("OficioConOperario")
            item.TPItems(item.TPItems.Length - 1).IDObra = drwDato("IDObra")
            item.TPItems(item.TPItems.Length - 1).IDTrabajo = drwDato("IDTrabajo")
            ' An item is added only when its operator has a row. If the operator was filtered out
            ' or does not exist, the item is still built and chained but never shown.
            If fila >= 0 Then CFControl1.AddItem(item.TPItems(item.TPItems.Length - 1), fila, True)

            ' Encadenar el objeto anterior con el nuevo.
            If Not itemAnterior Is Nothing Then
                itemAnterior.NextTP = item
            End If

            ' itemAnterior is kept even when the item was not added, so a chain can link pieces
            ' that lie on different or missing rows.
            itemAnterior = item

            ' Obtener el valor de la FechaInicio mínima
            If FMin > dteFechaSinHora Then FMin = dteFechaSinHora
        Next
    End Sub

    ''' <summary>
    ''' Same process as LoadTrabajos, but for planned tasks. Rows are grouped and chained by
    ''' IDTarea, drawn in orange, and the description adds the task line.
    ''' </summary>
    Private Sub LoadTareas()
        ' Cargar los datos planificados
        Dim dtDatos As DataTable
        dtDatos = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf DatosPlanificador.GetTareasPlanificadas, Nothing)
        ' Estilo por defecto
        Dim defaultStyle As New ItemStyle(1, Color.Brown)
        Me.CFControl1.DefaultItemStyle = defaultStyle

        ' Hay que recuperar los datos del proyecto
        Dim drwDato As DataRow
        Dim dteFin As DateTime                          ' DateTime calculado con la DURACION
        Dim dteFechaSinHora As DateTime                 ' DateTime auxiliar
        Dim item As TareaPlanif
        Dim itemAnterior As TareaPlanif
        Dim fila As Integer
        Dim idTareaPrev As Integer
        Dim horaInicio As DateTime
        Dim dataLines() As DataRow
        Dim strDescripcion As String
        Dim ff As Integer

        ' Ordenar por IDTarea
        dataLines = dtDatos.Select("", "IDTarea")
        ' Rows are walked in IDTarea order so that consecutive pieces of one task are chained
        ' through NextTP.
        For ff = 0 To dataLines.Length - 1
            drwDato = dataLines(ff)
            ' Recuperación del código de fila
            fila = Me.CFControl1.GetRowIndex(drwDato("IDOperario"))

            ' Si es un item diferente al anterior
            If idTareaPrev <> drwDato("IDTarea") Then
                ' se crea el nuevo TareaPlanif
                itemAnterior = Nothing
                idTareaPrev = drwDato("IDTarea")
            End If

            horaInicio = drwDato("Hora") ' La Fecha lleva el dato de la hora
            dteFechaSinHora = drwDato("Fecha")
            ' The day comes from Fecha and the time of day from Hora. The end is that start plus
            ' Horas hours, so fractional hours give minutes, with 1.25 adding 1 h 15 min.
            dteFechaSinHora = New DateTime(dteFechaSinHora.Year, CType(drwDato("Fecha"), Date).Month, CType(drwDato("Fecha"), Date).Day, horaInicio.Hour, horaInicio.Minute, horaInicio.Second)
            dteFin = dteFechaSinHora.AddHours(drwDato("Horas"))   ' En base a la fecha y las horas de la planificación

            strDescripcion = "Proyecto: " & drwDato("NObra") & " - " & drwDato("DescObra") & "" & Chr(13) & Chr(10)
            strDescripcion &= "Trabajo: " & drwDato("CodTrabajo") & " - " & drwDato("DescTrabajo") & "" & Chr(13) & Chr(10)
            strDescripcion &= "Tarea: " & drwDato("NTarea") & " - " & drwDato("DescTarea") & "" & Chr(13) & Chr(10)
            strDescripcion &= "Oficio: " & drwDato("DescOficio")


            ' Crear el TareaPlanif, lo relacionaremos más adela
            item = New TareaPlanif(drwDato("IDOperarioPlan"), drwDato("IDTarea"), drwDato("IDOperario"), dteFechaSinHora, dteFin, horaInicio, _
             strDescripcion, drwDato("IDOficio"), drwDato("Horas"))
            ' The last TPItems element gets the tooltip text, the date range, the orange colour
            ' and the project, job and oficio data from the row.
            item.TPItems(item.TPItems.Length - 1).Text = strDescripcion & Chr(13) & Chr(10) & "Horas asignadas: " & xRound(drwDato("Horas"), 2)
            item.TPItems(item.TPItems.Length - 1).Text &= Chr(13) & Chr(10) & "Hora inicio: " & CType(item.TPItems(item.TPItems.Length - 1), Lapse).StartDate
            item.TPItems(item.TPItems.Length - 1).Text &= Chr(13) & Chr(10) & "Hora fin: " & CType(item.TPItems(item.TPItems.Length - 1), Lapse).EndDate
            item.TPItems(item.TPItems.Length - 1).FechaInicio = drwDato("FechaInicio")
            item.TPItems(item.TPItems.Length - 1).FechaFin = drwDato("FechaFin")
            item.TPItems(item.TPItems.Length - 1).Color = Color.Orange
            item.TPItems(item.TPItems.Length - 1).OficioConOperario = drwDato("OficioConOperario")
            item.TPItems(item.TPItems.Length - 1).IDObra = drwDato("IDObra")
            item.TPItems(item.TPItems.Length - 1).IDTrabajo = drwDato("IDTrabajo")
            ' Tasks whose operator has no row are skipped for display but still take part in
            ' chaining and in FMin.
            If fila >= 0 Then CFControl1.AddItem(item.TPItems(item.TPItems.Length - 1), fila, True)

            ' Encadenar el objeto anterior con el nuevo.
            If Not itemAnterior Is Nothing Then
                itemAnterior.NextTP = item
            End If

            itemAnterior = item

            ' Obtener el valor de la FechaInicio mínima
            If FMin > dteFechaSinHora Then FMin = dteFechaSinHora
        Next
    End Sub

    ''' <summary>
    ''' Planned work orders become OrdenTrabajoPlanif items drawn in CadetBlue. They are grouped and
    ''' chained by IDMntoOTPrev. Unlike jobs and tasks, the constructor gets no operator, but the
    ''' IDOT value.
    ''' </summary>
    Private Sub LoadOrdenesTrabajo()
        ' Cargar los datos planificados
        Dim dtDatos As DataTable
        dtDatos = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf DatosPlanificador.GetOTsPlanificadas, Nothing)
        ' Estilo por defecto
        Dim defaultStyle As New ItemStyle(1, Color.Brown)
        Me.CFControl1.DefaultItemStyle = defaultStyle

        ' Hay que recuperar los datos del proyecto
        Dim drwDato As DataRow
        Dim dteFin As DateTime                          ' DateTime calculado con la DURACION
        Dim dteFechaSinHora As DateTime                 ' DateTime auxiliar
        Dim item As OrdenTrabajoPlanif
        Dim itemAnterior As OrdenTrabajoPlanif
        Dim fila As Integer
        Dim idRPrevInt As Integer
        Dim horaInicio As DateTime
        Dim dataLines() As DataRow
        Dim strDescripcion As String
        Dim ff As Integer

        ' Ordenar por IDMntoOTPrev
        dataLines = dtDatos.Select("", "IDMntoOTPrev")
        ' Rows are taken in IDMntoOTPrev order, so each preventive-maintenance plan's pieces are
        ' consecutive and chain together.
        For ff = 0 To dataLines.Length - 1
            drwDato = dataLines(ff)
            ' Recuperación del código de fila
            fila = Me.CFControl1.GetRowIndex(drwDato("IDOperario"))

            ' Si es un item diferente al anterior
            If idRPrevInt <> drwDato("IDMntoOTPrev") Then
                ' se crea el nuevo item
                itemAnterior = Nothing
                idRPrevInt = drwDato("IDMntoOTPrev")
            End If

            horaInicio = drwDato("Hora") ' La Fecha lleva el dato de la hora
            dteFechaSinHora = drwDato("Fecha")
            ' The start combines the date of Fecha with the time of Hora, and the end adds Horas,
            ' so Hora 14:00 with Horas 3 ends at 17:00.
            dteFechaSinHora = New DateTime(dteFechaSinHora.Year, CType(drwDato("Fecha"), Date).Month, CType(drwDato("Fecha"), Date).Day, horaInicio.Hour, horaInicio.Minute, horaInicio.Second)
            dteFin = dteFechaSinHora.AddHours(drwDato("Horas"))   ' En base a la fecha y las horas de la planificación

            strDescripcion = "Orden Trabajo: " & drwDato("NROT") & " - " & drwDato("DescOT") & "" & Chr(13) & Chr(10)
            strDescripcion &= "Oficio: " & drwDato("DescOficio")

            ' Crear el OrdenTrabajoPlanif, lo relacionaremos más adela
            item = New OrdenTrabajoPlanif(drwDato("IDOperarioPlan"), drwDato("IDMntoOTPrev"), dteFechaSinHora, dteFin, horaInicio, _
             strDescripcion, drwDato("IDOficio"), drwDato("Horas"), drwDato("IDOT"))
            item.TPItems(item.TPItems.Length - 1).Text = strDescripcion & Chr(13) & Chr(10) & "Horas asignadas: " & xRound(drwDato("Horas"), 2)
            item.TPItems(item.TPItems.Length - 1).Text &= Chr(13) & Chr(10) & "Hora inicio: " & CType(item.TPItems(item.TPItems.Length - 1), Lapse).StartDate
            item.TPItems(item.TPItems.Length - 1).Text &= Chr(13) & Chr(10) & "Hora fin: " & CType(item.TPItems(item.TPItems.Length - 1), Lapse).EndDate
            item.TPItems(item.TPItems.Length - 1).FechaInicio = drwDato("FechaInicio")
            ' FechaFin is not read from the row. It is set to one year after FechaInicio.
            item.TPItems(item.TPItems.Length - 1).FechaFin = CDate(drwDato("FechaInicio")).AddYears(1)
            item.TPItems(item.TPItems.Length - 1).Color = Color.CadetBlue
            ' Unlike jobs and tasks, OficioConOperario, IDObra and IDTrabajo are not set on
            ' work-order items.
            If fila >= 0 Then CFControl1.AddItem(item.TPItems(item.TPItems.Length - 1), fila, True)

            ' Encadenar el objeto anterior con el nuevo.
            If Not itemAnterior Is Nothing Then
                itemAnterior.NextTP = item
            End If

            itemAnterior = item

            ' Obtener el valor de la FechaInicio mínima
            If FMin > dteFechaSinHora Then FMin = dteFechaSinHora
        Next
    End Sub

    ''' <summary>
    ''' Fetches calendar data for the operators from FMin on. Each period becomes a PeriodoPlanif
    ''' lapse, carrying its factor, on the operator's row.
    ''' </summary>
    Private Sub LoadCalendarioOperarios()
        ' Se cargan los lapse, uno para cada operario
        Dim dtaOperarios() As dataOperario
        dtaOperarios = ExpertisApp.ExecuteTask(Of DateTime, dataOperario())(AddressOf DatosPlanificador.GetCalendarioOperarios, FMin)
        Dim idOperario As String = String.Empty
        Dim fila As Integer
        Dim periodo As dataPeriodo
        ' GetRowIndex is called again only when the operator ID changes, so entries for one
        ' operator should come consecutively. The comparison ignores case because of Option
        ' Compare Text.
        For Each operario As dataOperario In dtaOperarios
            ' Se cambio de operario a tratar?
            If idOperario <> operario.IDOperario Then
                ' se obtiene la fila donde ir picando
                idOperario = operario.IDOperario
                fila = CFControl1.GetRowIndex(operario.IDOperario)
            End If

            ' Operators without a row in the control get no periods. The fila value from the last
            ' lookup still applies to later entries with the same ID.
            If fila >= 0 Then
                ' Los diferentes periodos
                periodo = operario.PrimerPeriodo
                ' Periods form a linked list through SiguientePeriodo. A null PrimerPeriodo adds
                ' nothing for that entry.
                Do While Not periodo Is Nothing
                    ' agarramos el operario y le creamos los intervalos
                    CFControl1.AddLapse(New PeriodoPlanif(periodo.Inicio, periodo.Fin, periodo.Factor), fila)
                    periodo = periodo.SiguientePeriodo
                Loop
            End If
        Next
    End Sub

#End Region
End Class
