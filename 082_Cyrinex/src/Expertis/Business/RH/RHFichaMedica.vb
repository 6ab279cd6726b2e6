' Business entities for the HR area: an operator's medical record, an HR variant of the operator,
' operator analyses, and a serializable holder of contract data. Each entity class overrides the
' framework's add-new, validate, update or delete registration, calls the base registration first
' and then appends its own shared task methods, which receive the row being processed. Deleting a
' medical record also deletes that operator's confidential medical checks, and validation refuses
' a second record for the same operator. New HR operators get a default counter and disability,
' and validation retries the disability default before failing. Option Compare Text makes string
' comparisons in the file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine

Namespace Expertis.Business.RH
Public Class RHFichaMedica
    Inherits BusinessHelper

    ''' <summary>
    ''' Entity name given to the base helper; the key lookup in ValidarClavePrimaria goes through a
    ''' new instance of this class.
    ''' </summary>
    Private Const cnEntidad As String = "tbRHFichaMedica"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As BusinessProcesses.Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        ' Appended after the base delete tasks, so the record's own delete handling is registered
        ' first.
        deleteProcess.AddTask(Of DataRow)(AddressOf RHFichaMedica.DeleteReconocimientosConfidenciales)
    End Sub

    ''' <summary>
    ''' Only rows for this operator with Confidencial set to True are removed; non-confidential
    ''' checks stay. ComposeFilter turns both filter items into the WHERE clause, so an operator
    ''' with no such rows simply deletes nothing.
    ''' </summary>
    <Task()> Public Shared Sub DeleteReconocimientosConfidenciales(ByVal dr As DataRow, ByVal services As BusinessProcesses.ServiceProvider)
        Dim f As New Filter
        f.Add(New StringFilterItem("IDOperario", dr("IDOperario")))
        f.Add(New BooleanFilterItem("Confidencial", True))

        Dim strSQL As String = "DELETE FROM tbRHOperarioReconocimiento WHERE " & AdminData.ComposeFilter(f)
        AdminData.Execute(strSQL, ExecuteCommand.ExecuteNonQuery, False)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        ' Mandatory-data check is registered before the duplicate-key check.
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)
        If Length(data("IdOperario")) = 0 Then ApplicationService.GenerateError("El código del operario es un dato obligatorio.")
    End Sub

    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)
        ' Only new rows are checked, because a modified row is already the stored record and would
        ' always find itself.
        If data.RowState = DataRowState.Added Then
            Dim dt As DataTable = New RHFichaMedica().SelOnPrimaryKey(data("IdOperario"))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ' The operator id is passed as the argument for the | marker in the message.
                ApplicationService.GenerateError("El operario | ya tiene creada la ficha médica.", data("IdOperario"))
            End If
        End If
    End Sub

End Class

Public Class RHOperario
    Inherits Business.General.Operario

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)

        ' Counter default is registered before the disability default.
        addnewProcess.AddTask(Of DataRow)(AddressOf RHOperario.AsignarContadorPorDefecto)
        addnewProcess.AddTask(Of DataRow)(AddressOf RHOperario.AsignarDiscapacidadPorDefecto)
    End Sub

    <Task()> Public Shared Sub AsignarContadorPorDefecto(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)
        ' Names the entity RHOperario and the target field IDOperario, so the default counter for
        ' this entity is what fills the operator code.
        Dim di As New Business.General.Contador.DatosDefaultCounterValue(data, GetType(RHOperario).Name, "IDOperario", Nothing)
        BusinessProcesses.ProcessServer.ExecuteTask(Of Business.General.Contador.DatosDefaultCounterValue)(AddressOf Business.General.Contador.LoadDefaultCounterValue, di, services)
    End Sub

    <Task()> Public Shared Sub AsignarDiscapacidadPorDefecto(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)
        ' The default disability comes from the RHParametro parameter and overwrites whatever the
        ' new row held.
        data("IDDiscapacidad") = BusinessProcesses.ProcessServer.ExecuteTask(Of Object, String)(AddressOf RHParametro.GetDiscapacidad, Nothing, services)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf RHOperario.ValidarDatosObligatorios)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)
        ' An empty disability is first refilled from the parameter; the error is raised only when
        ' the parameter is empty too, so rows created before a default existed can still pass.
        If Length(data("IDDiscapacidad")) = 0 Then
            data("IDDiscapacidad") = BusinessProcesses.ProcessServer.ExecuteTask(Of Object, String)(AddressOf RHParametro.GetDiscapacidad, Nothing, services)
            If Length(data("IDDiscapacidad")) = 0 Then
                ApplicationService.GenerateError("La Discapacidad es un dato obligatorio.")
            End If
        End If
    End Sub
End Class

Public Class RHOperarioAnalisis
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbRHOperarioAnalisis"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region "Validaciones"
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf RHOperarioAnalisis.ValidarDatosObligatorios)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)
        ' Only the operator is required; IDOperarioAnalisis is filled later by the update task.
        If Length(data("IDOperario")) = 0 Then ApplicationService.GenerateError("El Operario es un dato obligatorio.")
    End Sub
#End Region

#Region " Métodos compartidos de actualización"
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
    End Sub

    ''' <summary>
    ''' Only new rows with an empty IDOperarioAnalisis get an auto-numeric id; an id already set by
    ''' the caller is kept.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As BusinessProcesses.ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDOperarioAnalisis")) = 0 Then
                data("IDOperarioAnalisis") = AdminData.GetAutoNumeric
            End If
        End If
    End Sub
#End Region
End Class

''' <summary>
''' Serializable so the contract data can be passed as a value between layers; all fields are public
''' with no logic.
''' </summary>
<Serializable()> _
Public Class ContratoInfo
    Public IDOperario As String
    Public IdOpContrato As Integer
    Public Estado As Integer
    Public IDEmpresa As String
    Public IDSeccion As String
    Public DescSeccion As String
    Public Excedencia As Boolean
    Public OperarioSustitutoExcedencia As String
    Public FechaInicioExcedencia As Date
    Public FechaFinExcedencia As Date
    Public ITAbierta As Integer
    Public OperarioSustitutoIT As String
    Public FechaInicioIT As Date
    Public FechaFinIT As Date
    Public Sustitucion As Boolean
    Public Vigente As Boolean
End Class

End Namespace
