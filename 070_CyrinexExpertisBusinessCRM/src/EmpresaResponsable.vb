' Stores company account-manager rows. Validation requires both the company and the operator. On
' insert, a primary-key lookup with those two values rejects a pair that is already stored. Unlike
' the activity–resource helper, it assigns no default values and generates no IDs.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

''' <summary>
''' Account managers of a company, keyed by company and operator.
''' </summary>
Public Class EmpresaResponsable
    Inherits BusinessHelper

#Region "Contructor"


    Public Sub New()
        ' Binds this helper to the manager table named by the constant below.
        MyBase.New(cnEntidad)
    End Sub

    Private Const cnEntidad As String = "tbMaestroEmpresaResponsable"

#End Region

#Region "Validate"
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub
    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDEmpresa")) = 0 Then ApplicationService.GenerateError("La Empresa es un dato obligatorio.")
        If Length(data("IDOperario")) = 0 Then ApplicationService.GenerateError("El Responsable es un dato obligatorio.")
    End Sub
#End Region

#Region "Update"
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        ' The only update step is the duplicate check, so rows are saved with whatever key values
        ' they carry.
        updateProcess.AddTask(Of DataRow)(AddressOf ValidarInformacionUnica)
    End Sub

    ''' <summary>
    ''' Raises an error on inserting a pair that already exists. Edited rows are not checked.
    ''' </summary>
    <Task()> Public Shared Sub ValidarInformacionUnica(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            ' Company and operator are passed to the key lookup in that order, and a fresh
            ' instance is used because this method is shared.
            Dim dt As DataTable = New EmpresaResponsable().SelOnPrimaryKey(data("IDEmpresa"), data("IDOperario"))
            ' Any returned row means the pair exists; a Nothing result is treated as no match.
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then ApplicationService.GenerateError("Ya existe este Responsable.")
        End If

    End Sub

#End Region

End Class
