' Shows, for one operator and one chosen week, the hours booked per project, work item and task,
' with a column per weekday and hour type plus a week total. When the form navigates to an
' operator it loads that operator's hour types, sets year and week to today, rebuilds the project
' tree and reloads the grid. The grid is rebuilt from scratch on each load: CreateColumnsBonos
' makes the columns in both the Janus grid and the backing DataTable from dtOperarioTipoHora.
' LoadGridPartes then groups the week's records into one row per project, work code and task
' number. Right-clicking tree nodes adds empty rows for new bookings, and saving hands the whole
' grid table to the business layer before totals are recomputed.
Option Compare Text

Imports System.ComponentModel
Imports System.Windows.Forms

Imports Cyrinex.Expertis.Business.Obra

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.BusinessEnum

Imports System.Linq

Imports Cyrinex.Expertis.Engine.BE
Imports Janus.Windows.GridEX

''' <summary>
''' Maintenance form built on SimpleMnto whose current record is an operator; everything it shows
''' hangs off CurrentRow("IDOperario") and the selected year and week.
''' </summary>
Public Class MntoBonosTrabajoSemana
    Inherits SimpleMnto

    ''' <summary>
    ''' These two captions serve as keys twice: as grid action names and as the key used to look up
    ''' the task command in grdBonos_MouseUp.
    ''' </summary>
    Protected Const cnABRIROBRAS As String = "Abrir Proyecto"
    Protected Const cnABRIRTAREA As String = "Abrir Tarea"

    ''' <summary>
    ''' Program alias under which the form runs in operator-only mode: navigation and search are
    ''' hidden and both the record search and the record loaded at start are limited to mIDOperario.
    ''' </summary>
    Protected Const Alias_BonosTrabajoSemanaOperario As String = "MBOBRASEMOPE"

    ''' <summary>
    ''' Set by LoadDatosTreeView to the view matching the filter option, and read by
    ''' TvwTrabajos_BeforeExpand, so the tree must be drawn before any node is expanded.
    ''' </summary>
    Protected mViewNameTrabajos As String
    ''' <summary>
    ''' Holds the last table loaded for the tree; TvwTrabajos_BeforeExpand replaces it, and
    ''' PintarNodoTrabajos reads it when deciding whether a work node gets an expandable
    ''' placeholder.
    ''' </summary>
    Protected dtTrabajos As DataTable
    Protected mIDOperario As String

    ''' <summary>
    ''' Hour type read from the general parameters; used as the only hour type when neither the
    ''' operator nor the operator's category has any.
    ''' </summary>
    Protected mIdHoraPredeterminada As String
    ''' <summary>
    ''' Single-column table of IDHora values that fixes how many hour columns each day and the total
    ''' get, their order and their keys.
    ''' </summary>
    Protected dtOperarioTipoHora As DataTable
    Protected dtSemana As DataTable
    ''' <summary>
    ''' Monday of the selected week, and the following Sunday; both are set together in
    ''' LoadGridPartes, and fechaInicio is also what SaveData sends.
    ''' </summary>
    Protected fechaInicio As Date
    Protected fechaFin As Date
    ''' <summary>
    ''' True while SetCombosDefaultValues assigns year and week, so the combo change handlers skip
    ''' their own grid reload.
    ''' </summary>
    Protected isSettingDefaultValues As Boolean
    ''' <summary>
    ''' Backing table for grdBonos, recreated on every LoadGridPartes; its columns are added by
    ''' CreateColumnsBonos and its rows by grouping.
    ''' </summary>
    Protected dtDatosBonos As DataTable

    ''' <summary>
    ''' The values are used directly as TreeNode image indexes, so their order must follow the
    ''' tree's image list.
    ''' </summary>
    Protected Enum IconIndex
        oObras
        oTrabajos
        oTareas
        oSelected
    End Enum

    ''' <summary>
    ''' Tag for project nodes; its fields are copied from the row, so later changes to that row are
    ''' not reflected here.
    ''' </summary>
    Public Class TagObra
        Sub New(ByVal drObra As DataRow)
            ' IDObra and NObra are converted directly and need non-null values, while the other
            ' fields append String.Empty so a DBNull becomes an empty string.
            Me.IDObra = CInt(drObra("IDObra"))
            Me.NObra = CStr(drObra("NObra"))
            ' Nothing in the tree depends on DescObra or the other text fields being filled; they
            ' are kept so command handlers need no further lookup.
            Me.DescObra = drObra("DescObra") & String.Empty
            Me.IDTipoObra = drObra("IDTipoObra") & String.Empty
            Me.IDCliente = drObra("IDCliente") & String.Empty
        End Sub

        Public IDObra As Integer
        Public NObra As String
        Public DescObra As String
        Public IDTipoObra As String
        Public IDCliente As String
    End Class

    ''' <summary>
    ''' Tag for work item nodes; it keeps its source row, which the hour-booking handler reads for
    ''' DescTrabajo, and a link to its project tag.
    ''' </summary>
    Public Class TagTrabajo
        Sub New(ByVal drTrabajo As DataRow, ByVal oTagObra As TagObra)
            ' The same TagObra instance is shared by every work node of a project, including
            ' nested ones, as PintarNodoTrabajos passes the parent's Obra down.
            GetDatarow = drTrabajo
            Me.IDTrabajo = CInt(drTrabajo("IDTrabajo"))
            Me.CodTrabajo = drTrabajo("CodTrabajo") & String.Empty
            Me.Obra = oTagObra
        End Sub

        Public GetDatarow As DataRow
        Public IDTrabajo As Integer 'Trabajo
        Public CodTrabajo As String 'Cod. Trabajo
        Public Obra As TagObra
    End Class

    ''' <summary>
    ''' Tag for task nodes; the chain task to work item to project supplies every ID and caption
    ''' that cmdImputarHorasTarea_Click writes into a new grid row.
    ''' </summary>
    Public Class TagTarea
        Sub New(ByVal drTarea As DataRow, ByVal oTagTrabajo As TagTrabajo)
            Me.IDTarea = CInt(drTarea("IDTarea"))
            Me.NTarea = drTarea("NTarea") & String.Empty 'Nº Tarea
            Me.DescTarea = drTarea("DescTarea") & String.Empty 'Desc Tarea
            ' Links the task to its work item's tag, which in turn reaches the project, so no
            ' extra lookup is needed.
            Me.Trabajo = oTagTrabajo
            Me.GetDatarow = drTarea
        End Sub

        Public IDTarea As Integer 'Tarea
        Public NTarea As String 'Nº Tarea
        Public DescTarea As String 'Desc Tarea
        Public GetDatarow As DataRow
        Public Trabajo As TagTrabajo
    End Class

    Public Sub New()
        InitializeComponent()
    End Sub

#Region " Data loading & config "

    ''' <summary>
    ''' Resolves the operator linked to the logged-in user through a business task; OnLoad runs it
    ''' before the Load event so later steps can use mIDOperario.
    ''' </summary>
    Protected Overridable Sub LoadOperario()
        mIDOperario = ExpertisApp.ExecuteTask(Of Object, String)(AddressOf Operario.ObtenerIDOperarioUsuario, Nothing)
    End Sub

    Protected Overridable Sub LoadERPData()
        ' Reading the parameter here lets GetOperarioTipoHora fall back to it without querying
        ' again for each operator.
        mIdHoraPredeterminada = (New Parametro).HoraPred
    End Sub

    Protected Overridable Sub LoadEnums()
        cbxFilterOption.DataSource = New EnumData("enumocFilterOptions")
    End Sub

    ''' <summary>
    ''' Adds both open actions to the grid, each bound to a handler that reads the grid's current
    ''' row.
    ''' </summary>
    Protected Overridable Sub LoadGridActions()
        Me.grdBonos.Actions.Add(cnABRIROBRAS, AddressOf Me.AccionAbrirObraMOD, ExpertisApp.GetIcon("xProyectos.ico", Nothing))
        Me.grdBonos.Actions.Add(cnABRIRTAREA, AddressOf Me.AccionAbrirTarea, ExpertisApp.GetIcon("xTareas.ico", Nothing))
    End Sub

    ''' <summary>
    ''' Takes IDObra from the grid's current row; on a row without a project the conversion to
    ''' Integer would be attempted on an empty value.
    ''' </summary>
    Protected Overridable Sub AccionAbrirObraMOD()
        Me.AccionAbrirObra(grdBonos.Value("IDObra"))
    End Sub

    Protected Overridable Sub AccionAbrirObra(ByVal IDObra As Integer)
        ExpertisApp.OpenForm("MGEO", New NumberFilterItem("IDObra", IDObra), Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' The open-task action is only enabled by grdBonos_MouseUp when the current row has an
    ''' IDTarea.
    ''' </summary>
    Protected Overridable Sub AccionAbrirTarea()
        ObrasGeneral.AbrirMantenimientoTarea(Me.grdBonos.Value("IDTarea"), True, 0, "", 0, "", "")
    End Sub

    Protected Overridable Sub LoadCombos()
        LoadComboSemana()
        LoadComboAno()
    End Sub

    Protected Overridable Sub LoadComboAno()
        ' Fills the year combo with five years before the current one through the shared helper.
        CommonMembers.RellenarComboAños(Me.cmbAno, 5, True, CommonMembers.enumTipoGeneracionAños.Anteriores)
    End Sub

    ''' <summary>
    ''' The week combo is bound once to an empty one-column table; RellenarComboSemanas later
    ''' refills the same table when the year changes.
    ''' </summary>
    Protected Overridable Sub LoadComboSemana()
        dtSemana = New DataTable
        dtSemana.Columns.Add("Semana")
        Me.cmbSemana.DataSource = dtSemana
    End Sub

    ''' <summary>
    ''' Rebuilds the week list 1..N for the selected year, where N is the week number of December
    ''' 31, so the list length follows the same Monday, January 1 rule as GetWeekFromDate.
    ''' </summary>
    Protected Overridable Sub RellenarComboSemanas()
        Dim i As Integer
        If Length(Me.cmbAno.Value) Then
            Me.dtSemana.Clear()
            ' Example: in a leap year starting on a Sunday, week 1 is only January 1, December 31
            ' falls on a Monday, and the combo gets 54 weeks; in a common year starting on a
            ' Sunday it gets 53.
            Dim fecha As New Date(CInt(Me.cmbAno.Value), 12, 31)
            ' The count comes from the last day of the year, so a year with no Monday-to-Sunday
            ' overlap into January of the next year still ends on its own final week number.
            Dim numberWeeks As Integer = Me.GetWeekFromDate(fecha)
            Dim rowSemana As DataRow
            For i = 1 To numberWeeks
                rowSemana = Me.dtSemana.NewRow
                rowSemana("Semana") = i
                Me.dtSemana.Rows.Add(rowSemana)
            Next
        Else
            Me.dtSemana.Clear()
        End If
        Me.cmbSemana.DataSource = Me.dtSemana
    End Sub

    ''' <summary>
    ''' In operator-only mode navigation and search are hidden so the user stays on the record
    ''' LoadOperarioData opened.
    ''' </summary>
    Protected Overridable Sub ConfigToolbarButtons()
        If Me.ProgramInfo.Alias = Alias_BonosTrabajoSemanaOperario Then
            Me.GoFirst.Visible = Janus.Windows.UI.InheritableBoolean.False
            Me.GoPrevious.Visible = Janus.Windows.UI.InheritableBoolean.False
            Me.GoNext.Visible = Janus.Windows.UI.InheritableBoolean.False
            Me.GoLast.Visible = Janus.Windows.UI.InheritableBoolean.False
            Me.FindText.Visible = Janus.Windows.UI.InheritableBoolean.False
            Me.Find.Visible = Janus.Windows.UI.InheritableBoolean.False
            Me.Search.Visible = Janus.Windows.UI.InheritableBoolean.False
        End If
    End Sub

    ''' <summary>
    ''' In operator-only mode the form is positioned at start on the current user's operator, using
    ''' the ID loaded earlier by LoadOperario.
    ''' </summary>
    Protected Overridable Sub LoadOperarioData()
        If Me.ProgramInfo.Alias = Alias_BonosTrabajoSemanaOperario Then
            Dim filter As New Filter
            filter.Add(New StringFilterItem("IDOperario", mIDOperario))
            Me.GotoRecord(DataProviderActions.[New], filter, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Sets default combo values without each change reloading the grid; the caller then loads the
    ''' grid once.
    ''' </summary>
    Protected Overridable Sub SetCombosDefaultValues()
        Me.isSettingDefaultValues = True

        Me.cbxFilterOption.Value = enumocFilterOptions.SoloMis
        ' The year is set before the week because the year change refills the week list, which
        ' must already contain the week being assigned next.
        Me.cmbAno.Value = DateTime.Now.Year
        ' Today's week number, counted the same way as the week list, so it is always one of the
        ' entries just added.
        Me.cmbSemana.Value = Me.GetWeekFromDate(DateTime.Now)

        Me.isSettingDefaultValues = False
    End Sub

#End Region

#Region "Semana"
    ''' <summary>
    ''' Returns the Monday of the given week. It adds (weekNumber - 1) weeks to January 1, then
    ''' moves back to that week's Monday. If January 1 is a Wednesday (DayOfWeek 3), week 1 moves
    ''' back two days to the Monday of the previous year; a Sunday (DayOfWeek 0) moves back six.
    ''' </summary>
    Public Function GetFirstDayOfWeek(ByVal weekNumber As Integer, ByVal year As Integer) As Date

        ' The week number is counted from January 1 of the given year, not from its first Monday.
        Dim FirstOfYear As New Date(year, 1, 1)
        'Calculate the DateTime for the first day of the desired week number by adding the weeknumber minus 1 multiplied by 7 to the datetime representing January first of the desired year.
        Dim utcFirstDay As Date = DateAdd(DateInterval.WeekOfYear, weekNumber - 1, FirstOfYear)
        ' Adding (DayOfWeek + 6) Mod 7 steps back to Monday: Monday gives 0 and Sunday gives 6.
        ' Example: if January 1 is a Thursday, week 2 starts from January 8 (Thursday) and steps
        ' back three days to Monday January 5, the date GetWeekFromDate also places in week 2.
        Return DateAdd(DateInterval.Day, -((utcFirstDay.DayOfWeek + 6) Mod 7), utcFirstDay)
    End Function

    ''' <summary>
    ''' Week numbers use Monday as the first day and treat the week holding January 1 as week 1,
    ''' matching GetFirstDayOfWeek and the week list.
    ''' </summary>
    Protected Overridable Function GetWeekFromDate(ByVal fecha As Date) As Integer
        GetWeekFromDate = DatePart(DateInterval.WeekOfYear, fecha, FirstDayOfWeek.Monday, FirstWeekOfYear.Jan1)
    End Function

#End Region

    ''' <summary>
    ''' Decides which hour types the grid shows for the current operator: the operator's own hour
    ''' types first, then those of the operator's category, and finally the default hour type alone.
    ''' </summary>
    Protected Overridable Sub GetOperarioTipoHora()
        ' DISTINCT IDHora leaves one column, so the fallback rows added below need only that
        ' single value. The descending sort sets the left-to-right order of hour columns in every
        ' day.
        Me.dtOperarioTipoHora = New OperarioHora().Filter(New StringFilterItem("IDOperario", Me.CurrentRow("IDOperario")), "IDHora DESC", "DISTINCT IDHora")
        ' An operator with no hour types and no category still ends with exactly one hour type, so
        ' the grid always has at least one hour column per day.
        If dtOperarioTipoHora.Rows.Count = 0 Then
            If Length(Me.CurrentRow("IDCategoria")) Then
                Me.dtOperarioTipoHora = New HoraCategoria().Filter(New StringFilterItem("IDCategoria", Me.CurrentRow("IDCategoria")), "IDHora DESC", "DISTINCT IDHora")
                If Me.dtOperarioTipoHora.Rows.Count = 0 Then
                    ' The category exists but has no hour types either, so the parameter default
                    ' is used.
                    Me.dtOperarioTipoHora.Rows.Add(Me.mIdHoraPredeterminada)
                End If
            Else
                Me.dtOperarioTipoHora.Rows.Add(Me.mIdHoraPredeterminada)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hands the operator, the week's Monday, the hour types and the grid table to the business
    ''' layer, which saves the whole week at once.
    ''' </summary>
    Protected Overridable Sub SaveData()
        Dim dataSaveInput As New BonosTrabajoSemana.DataGuardarBonosSemana
        dataSaveInput.IDOperario = Me.CurrentRow("IDOperario")
        dataSaveInput.fechaInicio = Me.fechaInicio
        dataSaveInput.dtTipoHoraOperario = dtOperarioTipoHora
        ' The grid's bound table is sent as it stands, including rows added through the tree
        ' commands and any day cells edited by the user.
        dataSaveInput.dtDatos = grdBonos.DataSource

        ' Runs as an application task; if it fails, RecordUpdated does not reach GetTotalesPartes.
        ExpertisApp.ExecuteTask(Of BonosTrabajoSemana.DataGuardarBonosSemana)(AddressOf BonosTrabajoSemana.GuardarBonosSemana, dataSaveInput)
    End Sub

    ''' <summary>
    ''' Recomputes each row's week total for every hour type from its seven day cells, after a save.
    ''' </summary>
    Protected Overridable Sub GetTotalesPartes()
        Dim oDtPartes As DataTable = Me.grdBonos.DataSource
        Dim strIDHora As String


        For Each drPartes As DataRow In oDtPartes.Rows
            For Each drTipoHoraOperario As DataRow In dtOperarioTipoHora.Rows
                strIDHora = "Total" & drTipoHoraOperario("IDHora")
                drPartes(strIDHora) = 0
                For iContador As Integer = 1 To 7
                    ' Day cell keys are built as weekday name plus IDHora, as in
                    ' CreateColumnsBonos; Nz turns an empty cell into 0. Example: Monday 8,
                    ' Tuesday 4 and the rest empty give a total of 12.
                    drPartes(strIDHora) += Nz(drPartes(WeekdayName(iContador, False, FirstDayOfWeek.Monday) & drTipoHoraOperario("IDHora")), 0)
                Next
            Next
        Next
        ' Accepts the recomputed values as the table's current state and then marks the form as
        ' modified.
        oDtPartes.AcceptChanges()
        Me.RecordsState = RecordsState.Modified
    End Sub

    ''' <summary>
    ''' Returns True only when a year, a week and an operator are all available. The message
    ''' branches set no return value, so the function returns False after showing the message.
    ''' </summary>
    Protected Overridable Function CheckData() As Boolean
        ' With no operator shown yet (the screen opening, its combos filled) there is no sheet to load.
        If Me.CurrentRow Is Nothing Then
            Return False
        ElseIf Length(Me.cmbAno.Value) = 0 Then
            ExpertisApp.GenerateMessage("No se ha seleccionado un año.")
        ElseIf Length(Me.cmbSemana.Value) = 0 Then
            ExpertisApp.GenerateMessage("No se ha seleccionado una semana.")
        ElseIf Length(Me.CurrentRow("IDOperario")) = 0 Then
            ExpertisApp.GenerateMessage("No se ha seleccionado un operario.")
        Else : Return True
        End If
    End Function


    ''' <summary>
    ''' GridPartes
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overridable Sub LoadGridPartes()
        ' Nothing is rebuilt when CheckData fails, so the grid keeps the previous week's data.
        If Me.CheckData() Then
            ' The week runs Monday to Sunday: fechaFin is six days after fechaInicio and both ends
            ' are included in the filter.
            Me.fechaInicio = GetFirstDayOfWeek(CInt(Me.cmbSemana.Value), CInt(Me.cmbAno.Value))
            Me.fechaFin = Me.fechaInicio.AddDays(6)
            ' A fresh table is required before CreateColumnsBonos, which adds the columns to
            ' dtDatosBonos; dtOperarioTipoHora must already be loaded to decide those columns.
            Me.dtDatosBonos = New DataTable()
            Me.CreateColumnsBonos()
            Dim filtro As New Filter
            ' Both bounds apply to FechaInicio, so a record belongs to the week by its start date
            ' alone.
            filtro.Add("FechaInicio", FilterOperator.GreaterThanOrEqual, Me.fechaInicio, FilterType.String)
            filtro.Add("FechaInicio", FilterOperator.LessThanOrEqual, Me.fechaFin, FilterType.String)
            filtro.Add("IDOperario", FilterOperator.Equal, Me.CurrentRow("IDOperario"), FilterType.String)
            ' Records without an hour type are left out, since they could not be placed in any
            ' IDHora column.
            filtro.Add(New IsNullFilterItem("IDHora", False))
            ' The sort on NObra, CodTrabajo and NTarea keeps records for the same grid row
            ' together, which the change detection below depends on.
            Dim dtPartesSemana As DataTable = New DataEngine().Filter("vMntoBonosTrabajoSemana", filtro, Nothing, "NObra, CodTrabajo, NTarea, IDLineaModControl", False, False)
            Dim nObra As String = String.Empty
            Dim codTrabajo As String = String.Empty
            Dim nTarea As String = String.Empty
            Dim registroBono As DataRow
            Dim dia As Date
            Dim clave As String
            Dim nombreDia As String
            ' One grid row is made per distinct project, work code and task number; every source
            ' record then rewrites that row's day and total cells with sums over the whole week's
            ' table.
            For Each drRegistro As DataRow In dtPartesSemana.Rows
                ' A new row starts whenever any of the three keys differs from the previous
                ' record; nulls in work code or task number are compared as empty strings.
                ' Example: records for project A with no task, then A with task 1, then A with
                ' task 1 again give two rows.
                If Not nObra = drRegistro("NObra") OrElse Not codTrabajo = Nz(drRegistro("CodTrabajo"), String.Empty) OrElse Not nTarea = Nz(drRegistro("NTarea"), String.Empty) Then
                    nObra = drRegistro("NObra")
                    codTrabajo = Nz(drRegistro("CodTrabajo"), String.Empty)
                    nTarea = Nz(drRegistro("NTarea"), String.Empty)
                    registroBono = Me.dtDatosBonos.NewRow
                    registroBono("IDObra") = drRegistro("IDObra")
                    registroBono("NObra") = drRegistro("NObra")
                    registroBono("IDTrabajo") = drRegistro("IDTrabajo")
                    registroBono("CodTrabajo") = drRegistro("CodTrabajo")
                    registroBono("DescTrabajo") = drRegistro("DescTrabajo")
                    registroBono("IDTarea") = drRegistro("IDTarea")
                    registroBono("NTarea") = drRegistro("NTarea")
                    registroBono("DescTarea") = drRegistro("DescTarea")
                    Me.dtDatosBonos.Rows.Add(registroBono)
                End If
                ' Finds the grid row for this record by matching project plus whether work code
                ' and task number are null; the string arguments only choose which of the four
                ' matches applies.
                registroBono = GetRowBono(drRegistro, codTrabajo, nTarea)

                ' Days 1 to 7 are Monday to Sunday of the week and day 8 is the week total column
                ' set.
                For day As Integer = 1 To 8
                    For Each dtHoraOperario As DataRow In Me.dtOperarioTipoHora.Rows
                        If day = 8 Then
                            nombreDia = "Total"
                            clave = nombreDia & dtHoraOperario("IDHora")
                            ' The week total is filtered by project, hour type, work code and
                            ' task number, not by date.
                            registroBono(clave) = Me.GetSumaBonosSemana(dtPartesSemana, dtHoraOperario("IDHora"), codTrabajo, nTarea, drRegistro("IDObra"))
                        Else
                            nombreDia = WeekdayName(day, False, FirstDayOfWeek.Monday)
                            ' The date for day n is fechaInicio plus n-1, so day 1 is the Monday
                            ' and day 7 the Sunday.
                            dia = Me.fechaInicio.AddDays(day - 1)
                            clave = nombreDia & dtHoraOperario("IDHora")
                            registroBono(clave) = Me.GetSumaBonosDia(dtPartesSemana, dtHoraOperario("IDHora"), dia, codTrabajo, nTarea, drRegistro("IDObra"))
                        End If
                    Next
                Next
            Next
            ' Edit events are attached to the new table before it becomes the grid's data source.
            BindEditEvents(Me.dtDatosBonos)

            grdBonos.DataSource = Me.dtDatosBonos
        End If
    End Sub

    ''' <summary>
    ''' Distinguishes a row with work code and task, task only, work code only, or neither, so that
    ''' a project-level row and a work-level row of the same project are never merged.
    ''' </summary>
    Protected Overridable Function GetRowBono(ByVal registroBono As DataRow, ByVal CodTrabajo As String, ByVal NTarea As String) As DataRow
        ' Matching requires both the null state and the value to agree; a row with a task number
        ' never matches a record that has none.
        If Length(CodTrabajo) > 0 AndAlso Length(NTarea) > 0 Then
            Return Me.dtDatosBonos.AsEnumerable().Where(Function(c) c("IDObra") = registroBono("IDObra") AndAlso
                                                            Not c.IsNull("CodTrabajo") AndAlso c("CodTrabajo") = registroBono("CodTrabajo") AndAlso
                                                            Not c.IsNull("NTarea") AndAlso c("NTarea") = registroBono("NTarea")
                                                         ).FirstOrDefault()
        ElseIf Length(NTarea) > 0 Then
            ' Task number present but no work code: only rows whose CodTrabajo is null qualify.
            Return Me.dtDatosBonos.AsEnumerable().Where(Function(c) c("IDObra") = registroBono("IDObra") AndAlso
                                                            c.IsNull("CodTrabajo") AndAlso
                                                            Not c.IsNull("NTarea") AndAlso c("NTarea") = registroBono("NTarea")
                                                         ).FirstOrDefault()
        ElseIf Length(CodTrabajo) > 0 Then
            Return Me.dtDatosBonos.AsEnumerable().Where(Function(c) c("IDObra") = registroBono("IDObra") AndAlso
                                                            Not c.IsNull("CodTrabajo") AndAlso c("CodTrabajo") = registroBono("CodTrabajo") AndAlso
                                                            c.IsNull("NTarea")
                                                         ).FirstOrDefault()
        Else
            ' Neither work code nor task number: this is the project-level row.
            Return Me.dtDatosBonos.AsEnumerable().Where(Function(c) c("IDObra") = registroBono("IDObra") AndAlso
                                                            c.IsNull("CodTrabajo") AndAlso c.IsNull("NTarea")
                                                         ).FirstOrDefault()
        End If
    End Function

    ''' <summary>
    ''' GetSumaBonosDia
    ''' </summary>
    ''' <param name="registrosBonos"></param>
    ''' <param name="tipoHora"></param>
    ''' <param name="fecha"></param>
    ''' <param name="NTarea"></param>
    ''' <param name="CodTrabajo"></param>
    ''' <param name="IDObra"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overridable Function GetSumaBonosDia(ByVal registrosBonos As DataTable, ByVal tipoHora As String, ByVal fecha As Date, ByVal CodTrabajo As String, ByVal NTarea As String, ByVal IDObra As Integer) As Double
        ' Sums the hours of one hour type on one date for the same project, work code and task
        ' combination as GetRowBono; returns 0 when nothing matches, since Sum over an empty
        ' sequence is 0.
        If Length(CodTrabajo) > 0 AndAlso Length(NTarea) > 0 Then
            Return registrosBonos.AsEnumerable().Where(Function(dr) dr("IDObra") = IDObra AndAlso dr("IDHora") = tipoHora AndAlso dr("FechaInicio") = fecha AndAlso
                                                  Not dr.IsNull("CodTrabajo") AndAlso dr("CodTrabajo") = CodTrabajo AndAlso
                                                  Not dr.IsNull("NTarea") AndAlso dr("NTarea") = NTarea
                                            ).Sum(Function(dr) CDbl(dr("Horas")))
        ElseIf Length(NTarea) > 0 Then
            Return registrosBonos.AsEnumerable().Where(Function(dr) dr("IDObra") = IDObra AndAlso dr("IDHora") = tipoHora AndAlso dr("FechaInicio") = fecha AndAlso
                                                  dr.IsNull("CodTrabajo") AndAlso
                                                  Not dr.IsNull("NTarea") AndAlso dr("NTarea") = NTarea
                                                  ).Sum(Function(dr) CDbl(dr("Horas")))
        ElseIf Length(CodTrabajo) > 0 Then
            Return registrosBonos.AsEnumerable().Where(Function(dr) dr("IDObra") = IDObra AndAlso dr("IDHora") = tipoHora AndAlso dr("FechaInicio") = fecha AndAlso
                                                  Not dr.IsNull("CodTrabajo") AndAlso dr("CodTrabajo") = CodTrabajo AndAlso
                                                  dr.IsNull("NTarea")
                                                  ).Sum(Function(dr) CDbl(dr("Horas")))
        Else
            Return registrosBonos.AsEnumerable().Where(Function(dr) dr("IDObra") = IDObra AndAlso dr("IDHora") = tipoHora AndAlso dr("FechaInicio") = fecha AndAlso
                                                  dr.IsNull("CodTrabajo") AndAlso dr.IsNull("NTarea")
                                                  ).Sum(Function(dr) CDbl(dr("Horas")))
        End If
    End Function

    ''' <summary>
    ''' GetSumaBonosSemana
    ''' </summary>
    ''' <param name="registrosBonos"></param>
    ''' <param name="tipoHora"></param>
    ''' <param name="CodTrabajo"></param>
    ''' <param name="NTarea"></param>
    ''' <param name="IDObra"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overridable Function GetSumaBonosSemana(ByVal registrosBonos As DataTable, ByVal tipoHora As String, ByVal CodTrabajo As String, ByVal NTarea As String, ByVal IDObra As Integer) As Double
        ' Same four-way matching as GetSumaBonosDia without the date condition, so it totals the
        ' whole loaded week for that hour type and row key.
        If Length(CodTrabajo) > 0 AndAlso Length(NTarea) > 0 Then
            Return registrosBonos.AsEnumerable().Where(Function(dr) dr("IDObra") = IDObra AndAlso dr("IDHora") = tipoHora AndAlso
                                                  Not dr.IsNull("CodTrabajo") AndAlso dr("CodTrabajo") = CodTrabajo AndAlso
                                                  Not dr.IsNull("NTarea") AndAlso dr("NTarea") = NTarea
                                            ).Sum(Function(dr) CDbl(dr("Horas")))
        ElseIf Length(NTarea) > 0 Then
            Return registrosBonos.AsEnumerable().Where(Function(dr) dr("IDObra") = IDObra AndAlso dr("IDHora") = tipoHora AndAlso
                                                    dr.IsNull("CodTrabajo") AndAlso
                                                    Not dr.IsNull("NTarea") AndAlso dr("NTarea") = NTarea
                                                    ).Sum(Function(dr) CDbl(dr("Horas")))
        ElseIf Length(CodTrabajo) > 0 Then
            Return registrosBonos.AsEnumerable().Where(Function(dr) dr("IDObra") = IDObra AndAlso dr("IDHora") = tipoHora AndAlso
                                                    Not dr.IsNull("CodTrabajo") AndAlso dr("CodTrabajo") = CodTrabajo AndAlso
                                                    dr.IsNull("NTarea")
                                                  ).Sum(Function(dr) CDbl(dr("Horas")))
        Else
            Return registrosBonos.AsEnumerable().Where(Function(dr) dr("IDObra") = IDObra AndAlso dr("IDHora") = tipoHora AndAlso
                                                  dr.IsNull("CodTrabajo") AndAlso dr.IsNull("NTarea")
                                                  ).Sum(Function(dr) CDbl(dr("Horas")))
        End If
    End Function

    ''' <summary>
    ''' CreateColumnas
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overridable Sub CreateColumnsBonos()
        ' Clears the commands of the grid's second context menu before the grid is rebuilt.
        Me.grdBonos.UiCommandManager1.ContextMenus(1).Commands.Clear()
        Dim clave As String
        Dim nombreDia As String
        Dim oColSet As GridEXColumnSet
        If Me.grdBonos.RootTable.ColumnSets.Count > 0 Then
            Me.grdBonos.RootTable.ColumnSets.Clear()
        End If
        ' The previous week's columns go with its column sets: they are made again below.
        Me.grdBonos.RootTable.Columns.Clear()

        ' With column sets, each visible column sits inside a set; the descriptive columns get one
        ' set each and every day gets one set holding all hour types.
        Me.grdBonos.RootTable.CellLayoutMode = Janus.Windows.GridEX.CellLayoutMode.UseColumnSets
        Me.grdBonos.RootTable.ColumnSetHeaderLines = 2
        Me.grdBonos.RootTable.ColumnSetRowCount = 1

        CreateSimpleColumn("IDObra", "Proyecto")
        CreateSimpleColumn("IDTrabajo", "Trabajo")
        CreateSimpleColumn("IDTarea", "Tarea")
        CreateSimpleColumnWithColumSet("NObra", "Proyecto", 100)
        CreateSimpleColumnWithColumSet("CodTrabajo", "Cod. Trabajo", 100)
        CreateSimpleColumnWithColumSet("DescTrabajo", "Desc. Trabajo", 200)
        CreateSimpleColumnWithColumSet("NTarea", "Nº Tarea", 100)
        CreateSimpleColumnWithColumSet("DescTarea", "Desc. Tarea", 200)

        ' Loops over the seven weekdays plus an eighth pass for the Total set; keys are the
        ' weekday name from the current culture, so they agree with those built in LoadGridPartes
        ' and GetTotalesPartes.
        For iDay As Integer = 1 To 8
            Dim mes As String = String.Empty
            If iDay = 8 Then
                nombreDia = "Total"
            Else
                nombreDia = WeekdayName(iDay, False, FirstDayOfWeek.Monday)
                ' Holds the two-digit day of month for the header, for example 05 for the fifth;
                ' it stays empty for the Total set.
                mes = String.Format("{0:00}", Me.fechaInicio.AddDays(iDay - 1).Day)
            End If
            oColSet = Me.grdBonos.RootTable.ColumnSets.Add()

            oColSet.Key = nombreDia
            oColSet.Caption = nombreDia & System.Environment.NewLine & mes
            ' One column per hour type, placed side by side in a single row of the set.
            oColSet.ColumnCount = Me.dtOperarioTipoHora.Rows.Count
            oColSet.HeaderAlignment = TextAlignment.Center

            oColSet.Width = 75

            ' A single hour type keeps width 75; otherwise width is 100 per pair, with halves
            ' rounded to even. Example: 2 types give 100, 3 types round 1.5 to 2 and give 200, 5
            ' types round 2.5 to 2 and also give 200.
            If Me.dtOperarioTipoHora.Rows.Count > 1 Then
                ' Each hour column is later fixed at 50, so the set width is what spreads them
                ' out.
                oColSet.Width = 100 * Math.Round(Me.dtOperarioTipoHora.Rows.Count / 2, 0, MidpointRounding.ToEven)
            End If
            Dim iContador As Integer = 0
            For Each drHoraOperario As DataRow In Me.dtOperarioTipoHora.Rows
                clave = nombreDia & drHoraOperario("IDHora")
                Dim oColum As GridEXColumn = CreateColum(clave, drHoraOperario("IDHora"))
                oColum.Width = 50
                oColum.HeaderAlignment = TextAlignment.Center
                ' Only weekday cells become editable; Total cells keep the NoEdit default from
                ' CreateColum because GetTotalesPartes computes them.
                If Not iDay = 8 Then
                    oColum.EditType = EditType.TextBox
                End If
                Me.grdBonos.Columns.Add(oColum)
                ' Hour columns are Double with default 0, so rows added by the tree commands start
                ' with zero hours in every cell.
                Me.dtDatosBonos.Columns.Add(clave, GetType(Double))
                Me.dtDatosBonos.Columns(clave).DefaultValue = 0
                oColSet.Add(oColum, 0, iContador)
                iContador += 1
            Next
        Next
    End Sub

    ''' <summary>
    ''' CreateColumnaSencilla
    ''' </summary>
    ''' <param name="columnKey"></param>
    ''' <param name="columnCaption"></param>
    ''' <remarks></remarks>
    Protected Overridable Sub CreateSimpleColumn(ByVal columnKey As String, ByVal columnCaption As String)
        ' Hidden ID columns are not placed in any column set; they exist so rows carry IDObra,
        ' IDTrabajo and IDTarea for saving and lookups.
        Dim oColum As GridEXColumn = CreateColum(columnKey, columnCaption)
        oColum.Visible = False
        Me.grdBonos.Columns.Add(oColum)
        Me.dtDatosBonos.Columns.Add(columnKey)
    End Sub

    ''' <summary>
    ''' CreateColumnaSencilla
    ''' </summary>
    ''' <param name="columnKey"></param>
    ''' <param name="columnCaption"></param>
    ''' <remarks></remarks>
    Protected Overridable Sub CreateSimpleColumnWithColumSet(ByVal columnKey As String, ByVal columnCaption As String, Optional ByVal columnsWith As Integer = 100)
        ' Gives a visible descriptive column its own one-column set so it lines up with the day
        ' sets under the column-set layout.
        Dim oColum As GridEXColumn = Me.CreateColum(columnKey, columnCaption)
        oColum.Width = columnsWith
        Me.grdBonos.Columns.Add(oColum)

        Dim oColSet As GridEXColumnSet = Me.grdBonos.RootTable.ColumnSets.Add()
        ' The cs prefix keeps these set keys apart from the weekday and Total set keys.
        oColSet.Key = "cs" & columnKey
        oColSet.Caption = String.Empty
        oColSet.ColumnCount = 1
        oColSet.Width = columnsWith

        oColSet.Add(oColum, 0, 0)

        Me.dtDatosBonos.Columns.Add(columnKey)
    End Sub

    ''' <summary>
    ''' CreateColumna
    ''' </summary>
    ''' <param name="columnKey"></param>
    ''' <param name="columnCaption"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overridable Function CreateColum(ByVal columnKey As String, ByVal columnCaption As String) As GridEXColumn
        ' Key and DataMember are the same string, so each grid column binds to the dtDatosBonos
        ' column of that name.
        Dim oColum As New GridEXColumn(columnKey, ColumnType.Text, EditType.NoEdit)
        oColum.Key = columnKey
        oColum.DataMember = columnKey
        oColum.ColumnType = ColumnType.Text
        oColum.EditType = EditType.NoEdit
        oColum.Caption = columnCaption
        Return oColum
    End Function

    ''' <summary>
    ''' LoadDatosTreeView
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overridable Function LoadDatosTreeView() As DataTable
        ' Loads the projects for the tree: active projects only, and with the own-projects option
        ' only those linked to the current operator.
        Dim oFilter As New Filter
        oFilter.Add("Estado", FilterOperator.GreaterThan, enumocEstado.Inactivo)
        Dim mViewName As String
        ' An empty filter option counts as all projects.
        If Nz(Me.cbxFilterOption.Value, enumocFilterOptions.Todos) = enumocFilterOptions.SoloMis Then
            oFilter.Add(New StringFilterItem("IDOperario", Me.CurrentRow("IDOperario")))
            mViewName = "vSearchObrasOperario"
            mViewNameTrabajos = "vDatosObraBonosTrabajoOperario"
        Else
            mViewName = "tbObraCabecera"
            mViewNameTrabajos = "vDatosObraBonosTrabajo"
        End If
        ' Results are ordered by NObra, which PintarNodoObras relies on when collapsing repeated
        ' project rows.
        Return New DataEngine().Filter(mViewName, oFilter, Nothing, "NObra", False, False)
    End Function

    ''' <summary>
    ''' Reloads the tree's source table and redraws the project level, collapsing any expanded
    ''' nodes.
    ''' </summary>
    Public Sub PintarArbol()
        Me.dtTrabajos = Me.LoadDatosTreeView
        Me.PintarNodoObras(Me.dtTrabajos)
    End Sub

    ''' <summary>
    ''' Draws one node per project; work items and tasks are loaded only when a node is expanded.
    ''' </summary>
    Protected Overridable Sub PintarNodoObras(ByVal dt As DataTable)
        Me.TvwTrabajos.Nodes.Clear()

        Dim mFilter As String = String.Empty
        ' With a project chosen in AdvIDObra only that project is drawn; with none the empty
        ' filter expression selects every row.
        If Length(AdvIDObra.Value) > 0 Then mFilter = "IDObra=" & AdvIDObra.Value

        Dim drAux As DataRow()
        drAux = dt.Select(mFilter, "NObra")
        If Not drAux Is Nothing Then
            ' The tree is hidden while nodes are added and shown again afterwards.
            Me.TvwTrabajos.Visible = False
            Dim iTemp As Integer = -1
            For Each drObras As DataRow In drAux
                ' Only consecutive rows with the same IDObra are collapsed, which holds because
                ' the rows are sorted by NObra.
                If drObras("IDObra") <> iTemp Then
                    Dim oNode As New TreeNode(drObras("NObra") & " -> " & drObras("DescObra") & String.Empty)
                    oNode.Tag = New TagObra(drObras)
                    oNode.ImageIndex = IconIndex.oObras
                    oNode.SelectedImageIndex = IconIndex.oSelected
                    Me.TvwTrabajos.Nodes.Add(oNode)
                    ' An empty child gives the node an expand button, so TvwTrabajos_BeforeExpand
                    ' runs and replaces it with the real children.
                    oNode.Nodes.Add(String.Empty)
                    iTemp = drObras("IDObra")
                End If
            Next
            Me.TvwTrabajos.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Adds work item nodes under a project or a parent work item; rows repeat per task, so each
    ''' IDTrabajo is added once.
    ''' </summary>
    Protected Overridable Sub PintarNodoTrabajos(ByVal dt As DataTable, ByVal drTrabajos As DataRow(), ByRef oNodePadre As TreeNode)
        If drTrabajos.Length > 0 Then
            Dim htUtilizados As New Hashtable
            Dim oNode As TreeNode
            For Each drTr As DataRow In drTrabajos
                If Length(drTr("IDTrabajo")) > 0 Then
                    ' htUtilizados records each IDTrabajo already drawn under this parent.
                    If Not htUtilizados.ContainsKey(drTr("IDTrabajo")) Then
                        oNode = New TreeNode(drTr("CodTrabajo") & " -> " & drTr("DescTrabajo") & String.Empty)
                        ' Under a project the parent's TagObra is used; under a work item its
                        ' project tag is reused, so nested items share the same project.
                        If TypeOf oNodePadre.Tag Is TagObra Then
                            oNode.Tag = New TagTrabajo(drTr, oNodePadre.Tag)
                        Else
                            oNode.Tag = New TagTrabajo(drTr, DirectCast(oNodePadre.Tag, TagTrabajo).Obra)
                        End If
                        oNode.ImageIndex = IconIndex.oTrabajos
                        If drTr("TipoLinea") = enumTipoLineaTrabajo.Contrato Then
                            oNode.ImageIndex = IconIndex.oTrabajos
                        Else
                            oNode.ImageIndex = IconIndex.oTrabajos
                        End If
                        oNode.SelectedImageIndex = IconIndex.oSelected
                        oNodePadre.Nodes.Add(oNode)
                        ' A placeholder child is added when the work item has sub-items in dt, or
                        ' has a task with active tasks in dtTrabajos; when called from
                        ' BeforeExpand both tables are the same.
                        If Not (dt.Select("IDObra=" & drTr("IDObra") & " AND IDTrabajoPadre=" & drTr("IDTrabajo")).Length <= 0 AndAlso (Length(drTr("IdTarea")) <= 0 OrElse dtTrabajos.Select("IDObra=" & drTr("IDObra") & " AND IDTrabajo=" & drTr("IDTrabajo") & " AND EstadoTarea <> " & enumocEstado.Inactivo).Length <= 0)) Then
                            oNode.Nodes.Add(String.Empty)
                        End If
                        htUtilizados(drTr("IDTrabajo")) = drTr("IDTrabajo")
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Adds the active tasks of a work item and then its sub-items, so tasks always appear before
    ''' child work items under the same node.
    ''' </summary>
    Protected Overridable Sub PintarNodoTareas(ByVal dt As DataTable, ByVal drTareas As DataRow(), ByVal drTrabajos As DataRow(), ByRef oNodePadre As TreeNode)
        If drTareas.Length > 0 Then
            Dim oNode As TreeNode
            For Each drTarea As DataRow In drTareas
                ' Rows of a work item with no task, or whose task is inactive, make no task node.
                If Not drTarea.IsNull("IDTarea") AndAlso drTarea("EstadoTarea") <> enumocEstado.Inactivo Then
                    oNode = New TreeNode("Tarea: " & drTarea("NTarea") & " -> " & drTarea("DescTarea") & String.Empty)
                    oNode.Tag = New TagTarea(drTarea, CType(oNodePadre.Tag, TagTrabajo))
                    oNode.ImageIndex = IconIndex.oTareas
                    oNode.SelectedImageIndex = IconIndex.oSelected
                    oNodePadre.Nodes.Add(oNode)
                End If
            Next
        End If

        ' Sub-work items go through PintarNodoTrabajos, which gives them their own placeholders
        ' for later expansion.
        If drTrabajos.Length > 0 Then
            PintarNodoTrabajos(dt, drTrabajos, oNodePadre)
        End If
    End Sub

    ''' <summary>
    ''' Tree context menu commands: each cast assumes the selected node has the matching tag, which
    ''' holds because TvwTrabajos_MouseDown only shows a command for that node type.
    ''' </summary>
    Protected Overridable Sub UiCommandManager1_CommandClick(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles UiCommandManager1.CommandClick
        Select Case e.Command.Key
            Case Me.cmdAbrirObra1.Key
                AccionAbrirObra(CType(TvwTrabajos.SelectedNode.Tag, TagObra).IDObra)
            Case Me.cmdAbrirTarea1.Key
                ObrasGeneral.AbrirMantenimientoTarea(CType(TvwTrabajos.SelectedNode.Tag, TagTarea).IDTarea, True, 0, "", 0, "", "")
        End Select
    End Sub

    ''' <summary>
    ''' Year and week are locked while editing, so a reload cannot replace a grid with unsaved
    ''' changes.
    ''' </summary>
    Protected Overridable Sub ConfigForm(ByVal isEditing As Boolean)
        Me.cmbAno.Enabled = Not isEditing
        Me.cmbSemana.Enabled = Not isEditing
    End Sub

#Region " Base events "

    ''' <summary>
    ''' Loads the operator before MyBase.OnLoad raises the Load event, so the Load handler and the
    ''' search filter already have mIDOperario.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        LoadOperario()

        MyBase.OnLoad(e)
    End Sub

    ''' <summary>
    ''' Start-up order: parameters, enums, grid actions and combos come first; the operator record
    ''' is opened last, which raises Navigated and loads the grid.
    ''' </summary>
    Protected Overridable Sub MntoBonosTrabajoSemana_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not DesignMode Then

            LoadERPData()
            LoadEnums()
            LoadGridActions()
            LoadCombos()
            ConfigToolbarButtons()
            LoadOperarioData()
        End If
    End Sub

    ''' <summary>
    ''' In operator-only mode the record search can only return the current user's operator.
    ''' </summary>
    Protected Overridable Sub MntoBonosTrabajoSemana_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles MyBase.SetPredefinedFilter
        If Me.ProgramInfo.Alias = Alias_BonosTrabajoSemanaOperario Then
            e.Filter.Add(New StringFilterItem("IDOperario", mIDOperario))
        End If
    End Sub

    ''' <summary>
    ''' Runs on every move to an operator: clears the project filter, loads hour types before the
    ''' grid columns depend on them, sets default dates, redraws the tree and loads the grid once.
    ''' </summary>
    Protected Overridable Sub MntoBonosTrabajoSemana_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles MyBase.Navigated
        Me.AdvIDObra.Value = String.Empty
        Me.AdvIDObra.Text = String.Empty
        ' Must run before LoadGridPartes, because the columns and sums depend on
        ' dtOperarioTipoHora.
        Me.GetOperarioTipoHora()
        Me.SetCombosDefaultValues()
        PintarArbol()
        Me.LoadGridPartes()
    End Sub

    ''' <summary>
    ''' Saves first, then refreshes totals from the saved cell values.
    ''' </summary>
    Protected Overridable Sub MntoBonosTrabajoSemana_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.RecordUpdated
        Me.SaveData()
        Me.GetTotalesPartes()
    End Sub

    ''' <summary>
    ''' Any state other than Editing unlocks year and week.
    ''' </summary>
    Protected Overridable Sub MntoBonosTrabajoSemana_RecordStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.RecordStateChanged
        If Me.RecordsState = RecordsState.Editing Then
            ConfigForm(True)
        Else
            ConfigForm(False)
        End If
    End Sub

    ''' <summary>
    ''' Picking a project in AdvIDObra narrows the tree to that project.
    ''' </summary>
    Protected Overridable Sub AdvIDObra_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvIDObra.SelectionChanged
        PintarArbol()
    End Sub

    ''' <summary>
    ''' Clearing the project field also clears its text and redraws the full tree.
    ''' </summary>
    Protected Overridable Sub AdvIDObra_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles AdvIDObra.Validating
        If Length(AdvIDObra.Value) = 0 Then
            AdvIDObra.Text = String.Empty
            PintarArbol()
        End If
    End Sub

    ''' <summary>
    ''' Keeps the project search in line with the tree: only active projects, and with the
    ''' own-projects option only the operator's.
    ''' </summary>
    Protected Overridable Sub AdvIDObra_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDObra.SetPredefinedFilter
        e.Filter.Add(New NumberFilterItem("Estado", FilterOperator.GreaterThan, enumocEstado.Inactivo))
        If Nz(Me.cbxFilterOption.Value, enumocFilterOptions.Todos) = enumocFilterOptions.SoloMis Then
            e.Filter.Add(New StringFilterItem("IDOperario", Me.CurrentRow("IDOperario")))
        End If
    End Sub

    ''' <summary>
    ''' Uses the same views as LoadDatosTreeView for the selected filter option.
    ''' </summary>
    Protected Overridable Sub AdvIDObra_OpenningAdvSearch(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles AdvIDObra.OpenningAdvSearch
        If Nz(Me.cbxFilterOption.Value, enumocFilterOptions.Todos) = enumocFilterOptions.SoloMis Then
            AdvIDObra.ViewName = "vSearchObrasOperario"
        Else
            AdvIDObra.ViewName = "tbObraCabecera"
        End If
    End Sub

    ''' <summary>
    ''' Loads the children of the node about to expand, using the work view chosen by
    ''' LoadDatosTreeView and restricted to the node's project.
    ''' </summary>
    Protected Overridable Sub TvwTrabajos_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TvwTrabajos.BeforeExpand
        Dim oFilter As New Filter

        '----------------------------------------------------
        '---- añade filtros según el tipo de nodo seleccionado
        If TypeOf e.Node.Tag Is TagObra Then
            ' Work and task nodes are filtered by project only; the rows for the specific work
            ' item are selected afterwards from the loaded table.
            oFilter.Add(New NumberFilterItem("IDObra", CType(e.Node.Tag, TagObra).IDObra))
        ElseIf TypeOf e.Node.Tag Is TagTrabajo Then
            oFilter.Add(New NumberFilterItem("IDObra", CType(e.Node.Tag, TagTrabajo).Obra.IDObra))
        End If

        '----------------------------------------------------
        '----- Filtros de trabajo
        oFilter.Add("Estado", FilterOperator.GreaterThan, enumocEstado.Inactivo)

        '----------------------------------------------------
        '----- Filtros de tarea
        Dim oFilter0 As New Filter(FilterUnionOperator.Or)
        ' Keeps rows whose task is active, rows with no task, and rows whose task is inactive but
        ' whose work item is active, so work items with only inactive tasks still appear.
        oFilter0.Add("EstadoTarea", FilterOperator.GreaterThan, enumocEstado.Inactivo)
        oFilter0.Add(New IsNullFilterItem("IDTarea", True))
        Dim oFilter3 As New Filter
        oFilter3.Add("EstadoTarea", FilterOperator.Equal, enumocEstado.Inactivo)
        oFilter3.Add("EstadoTrabajo", FilterOperator.GreaterThan, enumocEstado.Inactivo)

        ' The inner group is combined by Or with the other task conditions and the whole group is
        ' added by And to the main filter.
        oFilter0.Add(oFilter3)
        oFilter.Add(oFilter0)

        '----------------------------------------------------
        '----- Filtros de trabajo
        Dim oFilter1 As New Filter(FilterUnionOperator.Or)
        ' Rows whose work item is inactive are dropped unless they have no work item at all.
        oFilter1.Add("EstadoTrabajo", FilterOperator.GreaterThan, enumotEstado.Inactivo)
        oFilter1.Add(New IsNullFilterItem("IDTrabajo", True))
        oFilter.Add(oFilter1)

        ' Replaces dtTrabajos, which PintarNodoTrabajos also reads when setting placeholders.
        dtTrabajos = New DataEngine().Filter(Me.mViewNameTrabajos, oFilter, Nothing, "Secuencia", False, False)

        '---- Pinta los nodos "padres"
        e.Node.Nodes.Clear()
        ' When nothing is returned the node is left with no children after its placeholder is
        ' cleared.
        If dtTrabajos.Rows.Count > 0 Then
            If TypeOf e.Node.Tag Is TagObra Then
                ' Under a project only top-level work items are drawn, ordered by Secuencia.
                Me.PintarNodoTrabajos(dtTrabajos, dtTrabajos.Select("IDObra=" & CType(e.Node.Tag, TagObra).IDObra & " AND IDTrabajoPadre IS NULL", "Secuencia"), e.Node)
            ElseIf TypeOf e.Node.Tag Is TagTrabajo Then
                ' Under a work item the first selection gives its task rows and the second its
                ' direct sub-items, both ordered by NTarea.
                Me.PintarNodoTareas(dtTrabajos, dtTrabajos.Select("IDObra=" & CType(e.Node.Tag, TagTrabajo).Obra.IDObra & " AND IDTrabajo = " & CType(e.Node.Tag, TagTrabajo).IDTrabajo, "NTarea"), dtTrabajos.Select("IDObra=" & CType(e.Node.Tag, TagTrabajo).Obra.IDObra & " AND IDTrabajoPadre =" & CType(e.Node.Tag, TagTrabajo).IDTrabajo, "NTarea"), e.Node)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Right-click selects the node under the pointer and shows only the commands that fit its tag
    ''' type before opening the menu.
    ''' </summary>
    Protected Overridable Sub TvwTrabajos_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TvwTrabajos.MouseDown
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            Dim oNodo As TreeNode = TvwTrabajos.GetNodeAt(e.X, e.Y)
            If Not oNodo Is Nothing Then
                ' Selecting the node first lets the command handlers read it through SelectedNode.
                TvwTrabajos.SelectedNode = oNodo
                Me.cmdAbrirObra.Visible = Janus.Windows.UI.InheritableBoolean.False
                Me.cmdAbrirTarea.Visible = Janus.Windows.UI.InheritableBoolean.False
                Me.cmdImputarHorasObra.Visible = Janus.Windows.UI.InheritableBoolean.False
                Me.cmdImputarHorasTrabajo.Visible = Janus.Windows.UI.InheritableBoolean.False
                Me.cmdImputarHorasTarea.Visible = Janus.Windows.UI.InheritableBoolean.False
                ' Project nodes can be opened and booked; work nodes can only be booked; task
                ' nodes can be opened and booked.
                If TypeOf oNodo.Tag Is TagObra Then
                    Me.cmdAbrirObra.Visible = Janus.Windows.UI.InheritableBoolean.True
                    Me.cmdImputarHorasObra.Visible = Janus.Windows.UI.InheritableBoolean.True
                ElseIf TypeOf oNodo.Tag Is TagTrabajo Then
                    Me.cmdImputarHorasTrabajo.Visible = Janus.Windows.UI.InheritableBoolean.True
                ElseIf TypeOf oNodo.Tag Is TagTarea Then
                    Me.cmdAbrirTarea.Visible = Janus.Windows.UI.InheritableBoolean.True
                    Me.cmdImputarHorasTarea.Visible = Janus.Windows.UI.InheritableBoolean.True
                End If
                mnuArbol.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enables the open-task action only when the clicked grid row has a task.
    ''' </summary>
    Protected Overridable Sub grdBonos_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdBonos.MouseUp
        Me.grdBonos.UiCommandManager1.Commands(cnABRIRTAREA).Enabled = Janus.Windows.UI.InheritableBoolean.False
        If Length(Me.grdBonos.GetValue("IDTarea")) > 0 Then
            Me.grdBonos.UiCommandManager1.Commands(cnABRIRTAREA).Enabled = Janus.Windows.UI.InheritableBoolean.True
        End If
    End Sub

    ''' <summary>
    ''' Changing between own and all projects reloads the tree from the matching view.
    ''' </summary>
    Protected Overridable Sub cbxFilterOption_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxFilterOption.ValueChanged
        PintarArbol()
    End Sub

    ''' <summary>
    ''' The week list is refilled even while defaults are being set, since the week about to be
    ''' assigned must already be listed.
    ''' </summary>
    Protected Overridable Sub cmbAno_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAno.ValueChanged
        RellenarComboSemanas()
        If Not isSettingDefaultValues Then
            Me.LoadGridPartes()
        End If
    End Sub

    ''' <summary>
    ''' A week picked by the user reloads the grid, while one assigned by SetCombosDefaultValues
    ''' does not.
    ''' </summary>
    Protected Overridable Sub cmbSemana_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSemana.ValueChanged
        If Not isSettingDefaultValues Then
            Me.LoadGridPartes()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Adds an empty project-level row to the grid for booking hours, unless one already exists for
    ''' that project.
    ''' </summary>
    Protected Overridable Sub cmdImputarHorasObra_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles cmdImputarHorasObra.Click
        If Length(TvwTrabajos.SelectedNode) > 0 Then
            Dim oTagNode As TagObra = CType(TvwTrabajos.SelectedNode.Tag, TagObra)
            Dim dtBonoTrabajo As DataTable = grdBonos.DataSource
            ' A project-level row is one with this project and no work item and no task; rows for
            ' the same project with a work item or task do not count.
            Dim nonExistsRowObra As Boolean = Not dtBonoTrabajo.AsEnumerable().Where(Function(c) Not c.IsNull("IDObra") AndAlso c("IDObra") = oTagNode.IDObra AndAlso
                                        c.IsNull("IDTrabajo") AndAlso
                                        c.IsNull("IDTarea")
                                        ).Any()
            ' Only IDObra and NObra are filled; the hour cells start at their default of 0.
            If nonExistsRowObra Then
                Dim drNewRowBono As DataRow = dtBonoTrabajo.NewRow
                drNewRowBono("IDObra") = oTagNode.IDObra
                drNewRowBono("NObra") = oTagNode.NObra
                dtBonoTrabajo.Rows.Add(drNewRowBono)

                Me.grdBonos.DataSource = dtBonoTrabajo
                ' Locks year and week so the new row is not lost by a week reload before saving.
                Me.ConfigForm(True)
            Else
                ExpertisApp.GenerateMessage(ParseFormatString("Ya existe un parte para la Obra |.", New Object() {oTagNode.NObra}))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an empty row for the selected work item, filled with its project and work data, unless
    ''' a row without a task already exists for it.
    ''' </summary>
    Protected Overridable Sub cmdImputarHorasTrabajo_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles cmdImputarHorasTrabajo.Click
        If Length(TvwTrabajos.SelectedNode) > 0 Then
            Dim oTagNode As TagTrabajo = CType(TvwTrabajos.SelectedNode.Tag, TagTrabajo)
            Dim dtBonoTrabajo As DataTable = grdBonos.DataSource
            ' Only rows of this project and work item with no task count as duplicates.
            Dim nonExistsRowTrabajo As Boolean = Not dtBonoTrabajo.AsEnumerable().Where(Function(c) Not c.IsNull("IDObra") AndAlso c("IDObra") = oTagNode.Obra.IDObra AndAlso
                                            Not c.IsNull("IDTrabajo") AndAlso c("IDTrabajo") = oTagNode.IDTrabajo AndAlso
                                            c.IsNull("IDTarea")
                                            ).Any()
            If nonExistsRowTrabajo Then
                Dim drNewRowBono As DataRow = dtBonoTrabajo.NewRow
                drNewRowBono("IDObra") = oTagNode.Obra.IDObra
                drNewRowBono("NObra") = oTagNode.Obra.NObra
                drNewRowBono("IDTrabajo") = oTagNode.IDTrabajo
                drNewRowBono("CodTrabajo") = oTagNode.CodTrabajo
                drNewRowBono("DescTrabajo") = oTagNode.GetDatarow("DescTrabajo")
                dtBonoTrabajo.Rows.Add(drNewRowBono)

                Me.ConfigForm(True)
            Else
                ExpertisApp.GenerateMessage(ParseFormatString("Ya existe un parte para la Obra | y el Trabajo |.", New Object() {oTagNode.Obra.NObra, oTagNode.CodTrabajo}))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an empty row for the selected task, filled with its project, work item and task data,
    ''' unless that exact task already has a row.
    ''' </summary>
    Protected Overridable Sub cmdImputarHorasTarea_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles cmdImputarHorasTarea.Click
        If Length(TvwTrabajos.SelectedNode) > 0 Then
            Dim oTagNode As TagTarea = CType(TvwTrabajos.SelectedNode.Tag, TagTarea)
            Dim dtBonoTrabajo As DataTable = grdBonos.DataSource
            ' All three IDs must match for a row to count as a duplicate.
            Dim nonExistsRowTarea As Boolean = Not dtBonoTrabajo.AsEnumerable().Where(Function(c) Not c.IsNull("IDObra") AndAlso c("IDObra") = oTagNode.Trabajo.Obra.IDObra AndAlso
                                        Not c.IsNull("IDTrabajo") AndAlso c("IDTrabajo") = oTagNode.Trabajo.IDTrabajo AndAlso
                                        Not c.IsNull("IDTarea") AndAlso c("IDTarea") = oTagNode.IDTarea
                                        ).Any()
            If nonExistsRowTarea Then
                Dim drNewRowBono As DataRow = dtBonoTrabajo.NewRow
                drNewRowBono("IDObra") = oTagNode.Trabajo.Obra.IDObra
                drNewRowBono("NObra") = oTagNode.Trabajo.Obra.NObra
                drNewRowBono("IDTrabajo") = oTagNode.Trabajo.IDTrabajo
                drNewRowBono("CodTrabajo") = oTagNode.Trabajo.CodTrabajo
                drNewRowBono("DescTrabajo") = oTagNode.Trabajo.GetDatarow("DescTrabajo")
                drNewRowBono("IDTarea") = oTagNode.IDTarea
                drNewRowBono("NTarea") = oTagNode.NTarea
                drNewRowBono("DescTarea") = oTagNode.DescTarea
                dtBonoTrabajo.Rows.Add(drNewRowBono)

                ' Locks year and week, as when adding project or work item rows, until the edit
                ' ends.
                Me.ConfigForm(True)
            Else
                ExpertisApp.GenerateMessage(ParseFormatString("Ya existe un parte para la Obra | y el Trabajo | para la Tarea |.", New Object() {oTagNode.Trabajo.Obra.NObra, oTagNode.Trabajo.CodTrabajo, oTagNode.NTarea}))
            End If
        End If
    End Sub

End Class
