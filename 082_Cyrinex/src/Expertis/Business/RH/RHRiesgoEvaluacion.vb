' Business entity for risk evaluations in tbRHRiesgoEvaluacion that adds two validation tasks
' after the base ones. IdEvaluacion and DescEvaluacion are required, and adding a row whose
' IdEvaluacion SelOnPrimaryKey already finds raises an error. RHRiesgoValoracion sends evaluation
' tables here when saving in batch.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.ValidateHelper


Namespace Expertis.Business.RH
Public Class RHRiesgoEvaluacion
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbRHRiesgoEvaluacion"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        ' Queued after the mandatory-field task.
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IdEvaluacion")) = 0 Then
            ApplicationService.GenerateError("El Código es un dato obligatorio.")
        End If
        If Length(data("DescEvaluacion")) = 0 Then
            ApplicationService.GenerateError("La Descripción es un dato obligatorio.")
        End If
    End Sub

    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Restricted to added rows. An edited row with an unchanged key would find its own record
        ' and fail.
        If data.RowState = DataRowState.Added Then
            ' IdEvaluacion alone is the key passed to the primary-key select.
            Dim dt As DataTable = New RHRiesgoEvaluacion().SelOnPrimaryKey(data("IdEvaluacion"))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ApplicationService.GenerateError("Ya existe este Código en la base de datos.")
            End If
        End If
    End Sub
End Class
End Namespace
