' Manages predefined tasks and turns them into dated project tasks. AddTareasPredefinidas drives
' the chain: it creates a work item, then GetTareasPredefinidas picks the tasks for the project
' type through ObtenerTareasPredefinidas and resolves their dates through ValidarFechasTareas.
' GenerarTareasPredefinidas then expands each task into repeated ObraTarea rows and saves them in
' one UpdateTable call. The small serializable classes carry arguments between these tasks, which
' run through ProcessServer.ExecuteTask, and Option Compare Text makes string comparisons in the
' file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class TareaPredefinida
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbMaestroTarea"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>
    ''' Adds the key assignment after the base update tasks, so every saved row passes through
    ''' AsignarClavePrimaria.
    ''' </summary>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)

        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub
    <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        ' Keys are assigned only to new rows whose IDTareaPredefinida is empty, so keys supplied
        ' by the caller are kept.
        If data.RowState = DataRowState.Added Then
            If Length(data("IDTareaPredefinida")) = 0 Then
                data("IDTareaPredefinida") = Engine.DAL.AdminData.GetAutoNumeric
            End If
        End If
    End Sub

    ''' <summary>Devuelve un autonumérico de pk de tareasPredefinidas</summary>
    ''' <returns>Devuelve un autonumérico de pk de tareasPredefinidas</returns>
    ''' <revision>19/06/2013</revision>
    <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> _
    Public Shared Function GetIDTareaPredefinida(ByVal data As Object, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider) As Integer
        ' Both arguments are ignored; each call returns a fresh value from GetAutoNumeric.
        Return Engine.DAL.AdminData.GetAutoNumeric
    End Function

    <System.Serializable()> _
    Public Class datosTareasPredefinidas
        Public IDObra As Integer
        Public dtTareas As DataTable
        Public Sub New(ByVal IDObra As Integer, ByVal dtTareas As DataTable)
            Me.IDObra = IDObra
            Me.dtTareas = dtTareas
        End Sub
    End Class

    ''' <summary>
    ''' Genera las tareas de un trabajo a partir 
    ''' de los datos proporcionados en un datatable
    ''' </summary>
    ''' <revision>19/06/2013</revision>
    <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub GenerarTareasPredefinidas(ByVal data As datosTareasPredefinidas, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        ' New rows are collected in this table and saved together at the end, and the default
        ' ObraTarea counter is read once and shared by all of them.
        Dim dtTareas As DataTable = (New ObraTarea).AddNew
        Dim odefaultCounter As Cyrinex.Expertis.Business.General.Contador.DefaultCounter = Cyrinex.Expertis.Engine.BE.BusinessProcesses.ProcessServer.ExecuteTask(Of String, Cyrinex.Expertis.Business.General.Contador.DefaultCounter)(AddressOf Cyrinex.Expertis.Business.General.Contador.GetDefaultCounterValue, "ObraTarea", services)
        Dim _data As ObraTarea.dataNuevaTareaPredefinida
        Dim drAux As DataRow
        Dim dInicio As DateTime
        Dim Diferencia As Integer, _int As Integer
        Dim interval As DateInterval
        Dim drNuevaTarea As DataRow
        ' Select with no arguments returns only current rows, so tasks deleted by
        ' ValidarFechasTareas are skipped.
        For Each drAux In data.dtTareas.Select
            Select Case drAux("Unidad")
                Case enumcpPeriodo.cpAnyo : interval = DateInterval.Year
                Case enumcpPeriodo.cpDia : interval = DateInterval.Day
                Case enumcpPeriodo.cpMes : interval = DateInterval.Month
                ' Weeks are counted in days, so Periodo is multiplied by 7 in the input row
                ' itself: a weekly period of 2 becomes 14 days.
                Case enumcpPeriodo.cpSemana : interval = DateInterval.Day : drAux("Periodo") = drAux("Periodo") * 7
            End Select
            ' One occurrence is the default. With an end date and a nonzero period, the count is
            ' the span in period units divided by the period, rounded to an integer: monthly,
            ' period 2, from 1 January to 1 July gives 6 / 2 = 3.
            _int = 1
            If Length(drAux("FechaFin")) > 0 Then
                If drAux("Periodo") <> 0 Then
                    Diferencia = DateDiff(interval, CDate(drAux("FechaInicio")), CDate(drAux("FechaFin")))
                    _int = Diferencia / drAux("Periodo")
                End If
            End If

            ' The first occurrence falls one period after the start date, not on it; in the
            ' example above the tasks are dated 1 March, 1 May and 1 July.
            dInicio = DateAdd(interval, drAux("Periodo"), CDate(drAux("FechaInicio")))
            ' The same argument object is reused for every occurrence; only its FechaTarea is
            ' moved forward.
            _data = New ObraTarea.dataNuevaTareaPredefinida(data.IDObra, drAux, dInicio, odefaultCounter.CounterID)
            If _int > 0 Then
                For i As Integer = 0 To _int - 1
                    ' The first occurrence keeps the date given to the constructor; later ones
                    ' take the advanced dInicio.
                    If i <> 0 Then
                        _data.FechaTarea = dInicio
                    End If
                    drNuevaTarea = Engine.BE.BusinessProcesses.ProcessServer.ExecuteTask(Of ObraTarea.dataNuevaTareaPredefinida, DataRow)(AddressOf ObraTarea.NuevaTareaPredefinida, _data, services)
                    ' The returned row's values are copied into a new row of dtTareas rather than
                    ' the row itself being added.
                    dtTareas.Rows.Add(drNuevaTarea.ItemArray)

                    dInicio = DateAdd(interval, drAux("Periodo"), dInicio)
                Next
            Else
                ' A count of zero or less still runs at least once, and an end date before the
                ' start gives a negative span: 0 gives one task, -3 gives three, each one period
                ' after the previous.
                For i As Integer = Math.Min(_int, -1) To -1
                    If i <> Math.Min(_int, -1) Then
                        _data.FechaTarea = dInicio
                    End If
                    drNuevaTarea = Engine.BE.BusinessProcesses.ProcessServer.ExecuteTask(Of ObraTarea.dataNuevaTareaPredefinida, DataRow)(AddressOf ObraTarea.NuevaTareaPredefinida, _data, services)
                    dtTareas.Rows.Add(drNuevaTarea.ItemArray)

                    dInicio = DateAdd(interval, drAux("Periodo"), dInicio)
                Next
            End If
        Next
        ' All tasks generated for every predefined row are written in a single UpdateTable call.
        UpdateTable(dtTareas)
    End Sub
    <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> _
    Public Shared Function ObtenerTareasPredefinidas(ByVal IDTipoObra As String, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider) As DataTable
        Dim dtTareas As DataTable = (New TareaTipoObra).Filter(New Engine.StringFilterItem("IDTipoObra", IDTipoObra))
        Dim fTarea As New Engine.Filter(Engine.FilterUnionOperator.Or)
        If Not dtTareas Is Nothing AndAlso dtTareas.Rows.Count > 0 Then
            ' Sized to the link rows, holding their IDTareaPredefinida values for the IN-list
            ' filter.
            Dim lstTareas(dtTareas.Rows.Count - 1) As String
            For i As Integer = 0 To dtTareas.Rows.Count - 1
                lstTareas(i) = dtTareas.Rows(i)("IDTareaPredefinida")
            Next
            fTarea.Add(New Engine.InListFilterItem("IDTareaPredefinida", lstTareas, Engine.FilterType.String))
        End If
        fTarea.Add("TodoTipo", Engine.FilterOperator.Equal, 1)
        Return (New TareaPredefinida).Filter(fTarea)
    End Function

    <System.Serializable()> _
    Public Class dataADDTareasPredefinidas
        Public IDObra As Integer
        Public FechaInicio As DateTime
        Public FechaFin As DateTime
        Public CodTrabajo As String
        Public DescTrabajo As String
        Public IDTipoObra As String
        Public Sub New(ByVal IDObra As Integer, ByVal IDTipoObra As String, ByVal CodTrabajo As String, ByVal DescTrabajo As String, ByVal FechaInicio As DateTime, ByVal FechaFin As DateTime)
            Me.IDObra = IDObra
            Me.IDTipoObra = IDTipoObra
            Me.CodTrabajo = CodTrabajo
            Me.DescTrabajo = DescTrabajo
            Me.FechaInicio = FechaInicio
            Me.FechaFin = FechaFin
        End Sub
    End Class
    <System.Serializable()> _
    Public Class dataInfoTareasPredef
        Public IDObra As Integer
        Public IDTrabajo As Integer
        Public IDTipoObra As String
        Public Sub New()

        End Sub
        Public Sub New(ByVal IDObra As Integer, ByVal IDTrabajo As Integer, ByVal IDTipoObra As String)
            Me.IDObra = IDObra
            Me.IDTrabajo = IDTrabajo
            Me.IDTipoObra = IDTipoObra
        End Sub
    End Class
    <System.Serializable()> _
    Public Class dataValidacionTarea
        Public IDObra As Integer
        Public IDTrabajo As Integer
        Public dtTareas As DataTable
        Public Sub New()

        End Sub
        Public Sub New(ByVal IDObra As Integer, ByVal IDTrabajo As Integer, ByVal dtTareas As DataTable)
            Me.IDObra = IDObra
            Me.IDTrabajo = IDTrabajo
            Me.dtTareas = dtTareas
            ' The constructor adds the date and IDTrabajo columns to the given table itself, so
            ' that table must not already have them, since adding an existing column name throws.
            Me.dtTareas.Columns.Add("FechaInicio", GetType(Date))
            Me.dtTareas.Columns.Add("FechaFin", GetType(Date))
            Me.dtTareas.Columns.Add("IDTrabajo", GetType(Integer))
        End Sub
    End Class
    ''' <revision>20/06/2013</revision>
    <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> _
    Public Shared Function ValidarFechasTareas(ByVal data As dataValidacionTarea, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider) As DataTable
        ' Rows with no FechaInicioPrev rule cannot be dated and are deleted before any lookup.
        For Each drAux As DataRow In data.dtTareas.Select
            If Length(drAux("FechaInicioPrev")) = 0 Then
                drAux.Delete()
            End If
        Next
        Dim oTrabajo As New ObraTrabajo
        ' The work and project rows are read once and serve as the source of every task's dates.
        Dim drAuxTrabajo As DataRow = oTrabajo.GetItemRow(data.IDTrabajo)
        Dim oObra As New ObraCabecera
        Dim drAuxObra As DataRow = oObra.GetItemRow(data.IDObra)
        Dim dFecha As DateTime
        For Each drAux As DataRow In data.dtTareas.Select
            drAux("IDTrabajo") = data.IDTrabajo
            If Length(drAux("FechaInicioPrev")) > 0 Then
                ' FechaInicioPrev names which date becomes the task start: work start, work end,
                ' project start or project end. When the chosen date is empty the task is deleted,
                ' except for project start, which is copied as is.
                Select Case drAux("FechaInicioPrev")
                    Case EnumFechasObraTrabajo.cpInicioTrabajo
                        If Length(drAuxTrabajo("FechaInicio")) > 0 Then
                            drAux("FechaInicio") = drAuxTrabajo("FechaInicio")
                        Else
                            drAux.Delete()
                        End If
                    Case EnumFechasObraTrabajo.cpFinTrabajo
                        If Length(drAuxTrabajo("FechaFin")) > 0 Then
                            drAux("FechaInicio") = drAuxTrabajo("FechaFin")
                        Else
                            drAux.Delete()
                        End If
                    Case EnumFechasObraTrabajo.cpInicioObra
                        drAux("FechaInicio") = drAuxObra("FechaInicio")
                    Case EnumFechasObraTrabajo.cpFinObra
                        If Length(drAuxObra("FechaFin")) > 0 Then
                            drAux("FechaInicio") = drAuxObra("FechaFin")
                        Else
                            drAux.Delete()
                        End If
                End Select
            End If
            ' Deleted rows are skipped here because reading their current values would throw.
            If drAux.RowState <> DataRowState.Deleted Then
                If Length(drAux("FechaFinPrev")) > 0 Then
                    ' The end date follows the same mapping from FechaFinPrev, but a missing
                    ' source date only leaves FechaFin empty and keeps the task.
                    Select Case drAux("FechaFinPrev")
                        Case EnumFechasObraTrabajo.cpInicioTrabajo
                            If Length(drAuxTrabajo("FechaInicio")) > 0 Then
                                drAux("FechaFin") = drAuxTrabajo("FechaInicio")
                            End If
                        Case EnumFechasObraTrabajo.cpFinTrabajo
                            If Length(drAuxTrabajo("FechaFin")) > 0 Then
                                drAux("FechaFin") = drAuxTrabajo("FechaFin")
                            End If
                        Case EnumFechasObraTrabajo.cpInicioObra
                            drAux("FechaFin") = drAuxObra("FechaInicio")
                        Case EnumFechasObraTrabajo.cpFinObra
                            If Length(drAuxObra("FechaFin")) > 0 Then
                                drAux("FechaFin") = drAuxObra("FechaFin")
                            End If
                    End Select
                End If
            End If
        Next
        ' The table is returned with its deleted rows still in it; callers that use Select without
        ' arguments do not see them.
        Return data.dtTareas

    End Function
    <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub AddTareasPredefinidas(ByVal data As dataADDTareasPredefinidas, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        ' Builds a one-row work table with a new autonumeric IDTrabajo and hands it to
        ' GenerarTrabajos before looking up tasks, since ValidarFechasTareas reads that work by ID
        ' to date them.
        Dim dtTrabajo As DataTable = (New ObraTrabajo).AddNew
        Dim drTrabajo As DataRow = dtTrabajo.NewRow
        drTrabajo("IDObra") = data.IDObra
        drTrabajo("IDTrabajo") = Engine.DAL.AdminData.GetAutoNumeric
        drTrabajo("CodTrabajo") = data.CodTrabajo
        drTrabajo("DescTrabajo") = data.DescTrabajo
        drTrabajo("FechaInicio") = data.FechaInicio
        ' MinValue stands for no end date, so FechaFin is left unset.
        If data.FechaFin <> DateTime.MinValue Then
            drTrabajo("FechaFin") = data.FechaFin
        End If
        ' A copy of drTrabajo's values is added; drTrabajo itself stays outside the table and is
        ' read later only for its IDTrabajo.
        dtTrabajo.Rows.Add(drTrabajo.ItemArray)
        Engine.BE.BusinessProcesses.ProcessServer.ExecuteTask(Of DataTable)(AddressOf ObraTrabajo.GenerarTrabajos, dtTrabajo, services)

        Dim infoTareasPredef As New dataInfoTareasPredef(data.IDObra, drTrabajo("IDTrabajo"), data.IDTipoObra)
        Dim dtTareas As DataTable = Engine.BE.BusinessProcesses.ProcessServer.ExecuteTask(Of dataInfoTareasPredef, DataTable)(AddressOf GetTareasPredefinidas, infoTareasPredef, services)

        Dim _data As New datosTareasPredefinidas(data.IDObra, dtTareas)
        Engine.BE.BusinessProcesses.ProcessServer.ExecuteTask(Of datosTareasPredefinidas)(AddressOf GenerarTareasPredefinidas, _data, services)
    End Sub

    ''' <summary>Devuelve las tareaspredefinidas de esta obra</summary>
    ''' <returns>Devuelve las tareaspredefinidas de esta obra</returns>
    ''' <revision>19/06/2013</revision>
    <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> _
    Public Shared Function GetTareasPredefinidas(ByVal data As dataInfoTareasPredef, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider) As DataTable
        ' Selects the tasks for the project type, then dates them against the work and the
        ' project; the result still carries the deleted rows.
        Dim dtTareas As DataTable = Engine.BE.BusinessProcesses.ProcessServer.ExecuteTask(Of String, DataTable)(AddressOf ObtenerTareasPredefinidas, data.IDTipoObra, services)
        Dim infovalidacion As New dataValidacionTarea(data.IDObra, data.IDTrabajo, dtTareas)
        dtTareas = Engine.BE.BusinessProcesses.ProcessServer.ExecuteTask(Of dataValidacionTarea, DataTable)(AddressOf ValidarFechasTareas, infovalidacion, services)
        Return dtTareas
    End Function

    Public Overrides Function GetBusinessRules() As Cyrinex.Expertis.Engine.BE.BusinessRules
        GetBusinessRules = New Cyrinex.Expertis.Engine.BE.BusinessRules

        ' Registers CambioOficio to run whenever IDOficio changes.
        GetBusinessRules.Add("IDOficio", AddressOf CambioOficio)
    End Function

    <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> _
    Public Shared Sub CambioOficio(ByVal data As Cyrinex.Expertis.Engine.BE.BusinessRuleData, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        ' Setting a non-empty IDOficio clears IDOperario; clearing IDOficio leaves the operator
        ' unchanged.
        If Length(data.Value) > 0 Then
            data.Current("IDOperario") = DBNull.Value
        End If
    End Sub

End Class
