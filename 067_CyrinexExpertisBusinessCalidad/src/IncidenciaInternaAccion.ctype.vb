' Two business entities, one over tbIncidenciaInternaAccion and one over
' tbIncidenciaInternaProtocolo, plug shared tasks into the validate, addnew and update processes
' of their BusinessHelper base. For actions, addnew loads the default counter and sets a fresh
' auto-number id with Estado 0. Validate checks the required keys and defaults a null Estado. On
' update, a newly added row gets any missing id or counter filled in and then takes
' IDAccionCorrectora from that counter. For protocols, validate checks the required keys and
' update assigns an auto-number id when it is empty.
Option Compare Text
Option Strict Off
Option Explicit On
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class IncidenciaInternaAccion
    Inherits BusinessHelper

#Region "Constantes"

    ''' <summary>
    ''' Table name handed to the base constructor; it ties this entity to its table.
    ''' </summary>
    Private Const cnEntidad As String = "tbIncidenciaInternaAccion"

#End Region

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        ' Registered after the base validate tasks.
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' A length of zero counts as missing; each missing required key leads to GenerateError
        ' with its own message.
        If Length(data("IDIncidencia")) = 0 Then
            ApplicationService.GenerateError("La Incidencia es un dato obligatorio.")
        End If
        If Length(data("IDTipoAccion")) = 0 Then
            ApplicationService.GenerateError("El Tipo Acción es un dato obligatorio.")
        End If
        ' Only a null Estado is defaulted to 0, so a value the caller set is kept.
        If IsDBNull(data("Estado")) Then
            data("Estado") = 0
        End If
    End Sub

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)

        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' The counter is loaded before the id and Estado are set.
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarContadorPredeterminado, data, services)
        ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarValoresVacios, data, services)
    End Sub

    <Task()> Public Shared Sub AsignarContadorPredeterminado(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim oConta As New Contador
        Dim odatos As New Contador.DatosDefaultCounterValue
        ' LoadDefaultCounterValue receives the row itself, the entity name and the target field
        ' IDAccionCorrectora.
        odatos.row = data
        odatos.EntityName = "IncidenciaInternaAccion"
        odatos.FieldName = "IDAccionCorrectora"
        ProcessServer.ExecuteTask(Of Contador.DatosDefaultCounterValue)(AddressOf Contador.LoadDefaultCounterValue, odatos, services)
    End Sub

    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Estado is reset to 0 even if the row already had a value.
        data("IDIncidenciaAccion") = AdminData.GetAutoNumeric
        data("Estado") = 0
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf ValidarPorContador)
    End Sub

    <Task()> Public Shared Sub ValidarPorContador(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only newly added rows are numbered here, so a modified row keeps the IDAccionCorrectora
        ' it already has.
        If data.RowState = DataRowState.Added Then
            If IsDBNull(data("IDIncidenciaAccion")) OrElse Length(data("IDIncidenciaAccion")) = 0 Then data("IDIncidenciaAccion") = AdminData.GetAutoNumeric()
            ' With no IDContador on the row, the default counter for the entity is loaded first,
            ' as in addnew.
            If Length(data("IDContador")) = 0 Then ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarContadorPredeterminado, data, services)
            ' The value from the counter named by IDContador replaces any IDAccionCorrectora
            ' already in the row.
            data("IDAccionCorrectora") = ProcessServer.ExecuteTask(Of String, String)(AddressOf Contador.CounterValueID, CStr(data("IDContador")), services)
            ' An empty value from the counter means no usable counter is configured, so the save
            ' raises an error.
            If Length(data("IDAccionCorrectora")) = 0 Then ApplicationService.GenerateError("No existe un contador bien configurado para esta entidad.")
        End If
    End Sub

End Class

Public Class IncidenciaInternaProtocolo
    Inherits BusinessHelper

#Region "Constantes"

    Private Const cnEntidad As String = "tbIncidenciaInternaProtocolo"

#End Region

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDIncidencia")) = 0 Then
            ApplicationService.GenerateError("La Incidencia es un dato obligatorio.")
        End If
        If Length(data("IDDecision")) = 0 Then
            ApplicationService.GenerateError("La Decisión es un dato obligatorio.")
        End If
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        ' This entity registers no addnew task, so the id is first assigned here, on update.
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
    End Sub


    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Modified rows are covered too, so an existing row whose id is still empty also gets one.
        If data.RowState = DataRowState.Added Or data.RowState = DataRowState.Modified Then
            If Length(data("IDIncidenciaProtocolo")) = 0 Then data("IDIncidenciaProtocolo") = AdminData.GetAutoNumeric()
        End If
    End Sub


End Class
