' Manages work-order task rows of the tbObraTarea entity from creation through validation, saving
' and resequencing. When a row is added, it receives a key from AdminData.GetAutoNumeric, an
' NTarea from the entity's default counter, sequence 1000, the current user's operator as
' requester, priority 0, state sinEstado and today's date. Column rules recompute Importe from
' Precio and HorasPrev, and clear the operator when the trade changes. Validation requires the
' work, the task type and, where that type demands it, an incidence. Saving reruns the key step
' before the ProcesoObra tasks; SecuenciarTareas renumbers an operator's pending tasks, and
' NuevaTareaPredefinida builds a task row from a predefined one.
Option Compare Text
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine

Public Class ObraTarea
    Inherits BusinessHelper

    ''' <summary>
    ''' Entity name handed to BusinessHelper; it names the table that all Filter, AddNew and Update
    ''' calls of this class work on.
    ''' </summary>
    Private Const cnEntidad As String = "tbObraTarea"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region "Constructrores / Iniciación de instancias"
    ''' <summary>
    ''' Base add-new tasks run first, then FillDefaultValues, so the defaults are written over
    ''' whatever the base process set.
    ''' </summary>
    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf ObraTarea.FillDefaultValues)
    End Sub

    ''' <summary>
    ''' The key is assigned before the other defaults, so the counter lookup sees a row that already
    ''' has IDTarea.
    ''' </summary>
    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf ObraTarea.AsignarClavePrimaria, data, services)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf ObraTarea.AsignarValoresPredeterminados, data, services)
    End Sub

    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only rows in Added state get a key, and an IDTarea already filled is kept. Because the
        ' update process also calls this, rows loaded from the database are never rekeyed.
        If data.RowState = DataRowState.Added Then
            If Length(data("IDTarea")) = 0 Then
                data("IDTarea") = AdminData.GetAutoNumeric
            End If
        End If
    End Sub
    ''' <summary>
    ''' The default Secuencia of 1000 marks a task as not yet sequenced; SecuenciarTareas later
    ''' looks for that value.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresPredeterminados(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' Valor predeterminado para el NTarea
        Dim oDatosCont As New Contador.DatosDefaultCounterValue(data, GetType(ObraTarea).Name, "NTarea", Nothing)
        ' The counter default is looked up by the class name ObraTarea and the column NTarea, and
        ' is written into the row.
        ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, oDatosCont, services)

        ' Secuencia
        data("Secuencia") = 1000

        ' IDOperarioSolicitante
        Dim IDOperario As String = ProcessServer.ExecuteTask(Of Object, String)(AddressOf Business.General.Operario.ObtenerIDOperarioUsuario, Nothing, services)
        ' If the current user has no operator, IDOperarioSolicitante keeps whatever value it
        ' already had.
        If Length(IDOperario) > 0 Then
            data("IDOperarioSolicitante") = IDOperario
        End If

        ' Prioridad
        data("Prioridad") = 0

        ' Estado
        data("Estado") = enumotaEstado.sinEstado

        ' Fecha
        data("FechaTarea") = Date.Today
    End Sub
#End Region

#Region "Otras Reglas"
    ''' <summary>
    ''' Rules are keyed by column name and run when that column changes.
    ''' </summary>
    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim oBrs As New BusinessRules()

        ' HorasPrev and Precio share one handler, so a change to either one recomputes Importe.
        oBrs.Add("HorasPrev", AddressOf CalcularImporte)
        oBrs.Add("Precio", AddressOf CalcularImporte)
        oBrs.Add("IDOficio", AddressOf CambioOficio)

        Return oBrs
    End Function

    ''' <summary>
    ''' The product needs the new value, but data.Current still holds the old one, so the value is
    ''' stored first. For example, with Precio 25 and HorasPrev changed to 4, Importe becomes 100. A
    ''' null in the other column counts as 0.
    ''' </summary>
    <Task()> Public Shared Sub CalcularImporte(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            If IsNumeric(data.Value) Then
                data.Current(data.ColumnName) = data.Value
                data.Current("Importe") = Nz(data.Current("Precio"), 0) * Nz(data.Current("HorasPrev"), 0)
            Else
                ' Non-numeric input raises an error before anything is written, so the row keeps
                ' its previous values.
                ApplicationService.GenerateError("Campo no numérico.")
            End If
        Else
            ' Empty input sets Importe to 0. This branch does not write the changed column itself.
            data.Current("Importe") = 0
        End If
    End Sub

    ''' <summary>
    ''' Setting a trade clears the assigned operator. Clearing the trade leaves the operator
    ''' unchanged.
    ''' </summary>
    <Task()> Public Shared Sub CambioOficio(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Length(data.Value) > 0 Then
            data.Current("IDOperario") = DBNull.Value
        End If
    End Sub
#End Region

#Region "Validación"
    ''' <summary>
    ''' Runs after the base checks: the work first, then the task type, then the incidence that
    ''' depends on the type.
    ''' </summary>
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf GeneralObras.ValidarIDTrabajo)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarIDTipoTarea)
        validateProcess.AddTask(Of DataRow)(AddressOf IncidenciaEsObligatoria)
    End Sub

    <Task()> Public Shared Sub ValidarIDTipoTarea(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDTipoTarea")) = 0 Then ApplicationService.GenerateError("El Tipo Tarea es un dato obligatorio.")
    End Sub

    ''' <summary>
    ''' Checks only when a type is set and no incidence is given. If the TipoTarea lookup finds no
    ''' row, no error is raised.
    ''' </summary>
    <Task()> Public Shared Sub IncidenciaEsObligatoria(ByVal dr As DataRow, ByVal services As ServiceProvider)
        If Length(dr("IDTipoTarea")) > 0 AndAlso Length(dr("IDIncidencia")) = 0 Then
            Dim oTTs As New TipoTarea
            Dim dtTT As DataTable = oTTs.SelOnPrimaryKey(dr("IDTipoTarea"))
            If Not IsNothing(dtTT) AndAlso dtTT.Rows.Count > 0 Then
                ' A null Incidencia flag on the task type counts as False.
                If Nz(dtTT.Rows(0)("Incidencia"), False) Then ApplicationService.GenerateError("La Incidencia es un dato obligatorio.")
            End If
        End If
    End Sub

#End Region

#Region "Update"
    ''' <summary>
    ''' The key step comes first, so a row that skipped add-new defaults still has IDTarea before
    ''' the ProcesoObra tasks assign number, state, dates and sequence.
    ''' </summary>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf ObraTarea.AsignarClavePrimaria)
        updateProcess.AddTask(Of DataRow)(AddressOf ProcesoObra.AsignarNTarea)
        updateProcess.AddTask(Of DataRow)(AddressOf ProcesoObra.AsignarEstadoTarea)
        updateProcess.AddTask(Of DataRow)(AddressOf ProcesoObra.AsignarFechasTarea)
        updateProcess.AddTask(Of DataRow)(AddressOf ProcesoObra.AsignarSecuenciaTarea)
    End Sub

    ''' <summary>
    ''' Secuenciar las tareas de un operario
    ''' </summary>
    ''' <param name="IDOperario">Código del operario</param>
    <Task()> Public Shared Sub SecuenciarTareas(ByVal IDOperario As String, ByVal services As ServiceProvider)
        ' An empty operator code makes this a no-op.
        If Length(IDOperario) > 0 Then
            Dim oObraTar As New ObraTarea
            Dim dtObraTar As DataTable
            Dim oFilter As Filter

            ' Último número de secuencia
            Dim maxSec As Integer
            oFilter = New Filter
            ' The bound includes 1000, so any unsequenced task still pending makes the maximum
            ' at least 1000.
            oFilter.Add(New NumberFilterItem("Secuencia", FilterOperator.GreaterThanOrEqual, 1000))
            oFilter.Add(New StringFilterItem("IDOperario", IDOperario))
            ' The third argument asks only for the aggregate, so the result is a single row with
            ' the column Max.
            dtObraTar = oObraTar.Filter(oFilter, Nothing, "Max(Secuencia) AS Max")
            If Not IsNothing(dtObraTar) AndAlso dtObraTar.Rows.Count > 0 Then
                ' A null Max, as when the operator has no matching tasks, leaves maxSec at 0.
                maxSec = Nz(dtObraTar.Rows(0)("Max"), 0)
            End If

            ' Secuenciar las tareas
            oFilter.Clear()
            ' Reuses the filter object after Clear, this time selecting the operator's tasks that
            ' still hold the default sequence 1000.
            oFilter.Add(New NumberFilterItem("Secuencia", 1000))
            oFilter.Add(New StringFilterItem("IDOperario", IDOperario))
            ' The sort puts the task with the earliest planned end date first, so it gets the
            ' lowest new sequence.
            dtObraTar = oObraTar.Filter(oFilter, "FechaFinPrev ASC", Nothing)
            If Not IsNothing(dtObraTar) AndAlso dtObraTar.Rows.Count > 0 Then
                Dim drObraTar As DataRow
                ' Numbers go up in steps of 10 from the maximum. For example, with maxSec 1000 and
                ' three tasks, they become 1010, 1020 and 1030.
                For Each drObraTar In dtObraTar.Select
                    maxSec += 10
                    drObraTar("Secuencia") = maxSec
                Next
                ' A single Update call saves every renumbered row.
                oObraTar.Update(dtObraTar)
            End If
        End If
    End Sub
#End Region

#Region "Negocio"

    ''' <summary>
    ''' Crear una nueva tarea predefinida en la obra indicada. 
    ''' </summary>
    <Task()> Public Shared Function NuevaTareaPredefinida(ByVal data As dataNuevaTareaPredefinida, ByVal services As ServiceProvider) As DataRow
        ' AddNew supplies an empty table with the entity schema. NewRow returns a detached row, so
        ' the caller must add it to a table before it can be saved.
        Dim dt As DataTable = New ObraTarea().AddNew
        Dim dr As DataRow

        dr = dt.NewRow
        ' The key and NTarea are set directly here, because this row does not go through the
        ' add-new process. NTarea comes from the counter passed in data.
        dr("IDTarea") = AdminData.GetAutoNumeric()
        dr("NTarea") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, data.IDContador, services)
        dr("IDContador") = data.IDContador

        dr("IDTareaPredefinida") = data.IDTareaPredefinida
        dr("IDObra") = data.IDObra
        dr("IDTrabajo") = data.IDTrabajo
        dr("DescTarea") = data.DescTarea
        dr("IDTipoTarea") = data.IDTipoTarea
        dr("FechaTarea") = data.FechaTarea
        dr("FechaInicioPrev") = data.FechaTarea
        dr("FechaFinPrev") = data.FechaTarea
        dr("Estado") = data.Estado
        dr("IDOperario") = data.IDOperario
        dr("IDOficio") = data.IDOficio
        dr("IDOperarioSolicitante") = data.IDOperarioSolicitante
        dr("HorasPrev") = data.HorasPrev
        dr("Precio") = data.Precio
        ' Importe is copied as computed by the constructor, not recomputed here.
        dr("Importe") = data.Importe
        dr("Texto") = data.Texto

        Return dr
    End Function

    ''' <summary>
    ''' Holds the values copied from a predefined-task row, together with the target work order,
    ''' date and counter.
    ''' </summary>
    Public Class dataNuevaTareaPredefinida
        Public IDObra As Integer
        Public IDTrabajo As Integer
        Public IDTareaPredefinida As Integer
        Public IDContador As String
        Public DescTarea As String
        Public IDTipoTarea As String
        Public IDOperario As String
        Public IDOficio As String
        Public IDOperarioSolicitante As String
        Public Texto As String
        Public HorasPrev As Double
        Public Precio As Double
        Public Importe As Double
        Public FechaTarea As Date
        Public FechaInicioPrev As Date
        Public FechaFinPrev As Date
        ''' <summary>
        ''' Stays sinEstado unless the caller changes it after construction.
        ''' </summary>
        Public Estado As enumotaEstado = enumotaEstado.sinEstado

        Public Sub New(ByVal IDObra As Integer, ByVal drTarea As DataRow, ByVal FechaTarea As Date, ByVal IDContador As String)
            Me.IDObra = IDObra
            Me.FechaTarea = FechaTarea

            IDTareaPredefinida = drTarea("IDTareaPredefinida")
            Me.IDObra = IDObra
            IDTrabajo = drTarea("IDTrabajo")
            ' Appending String.Empty turns a DBNull column into an empty string instead of failing
            ' the string assignment.
            DescTarea = drTarea("DescTarea") & String.Empty
            IDTipoTarea = drTarea("IDTipoTarea") & String.Empty
            Me.IDContador = IDContador
            FechaInicioPrev = FechaTarea
            FechaFinPrev = FechaTarea
            IDOperario = drTarea("IDOperario") & String.Empty
            IDOficio = drTarea("IDOficio") & String.Empty
            IDOperarioSolicitante = drTarea("IDOperarioSolicitante") & String.Empty
            ' Nz turns null hours or price into 0 before the Double assignment.
            HorasPrev = Nz(drTarea("HorasPrev"), 0)
            Precio = Nz(drTarea("Precio"), 0)
            ' For example, Precio 12.5 and HorasPrev 8 give an Importe of 100.
            Importe = Precio * HorasPrev
            ' Texto is optional in the source table. When the column is absent, the field stays
            ' Nothing.
            If drTarea.Table.Columns.Contains("Texto") Then Texto = drTarea("Texto") & String.Empty
        End Sub
    End Class


#End Region

End Class
