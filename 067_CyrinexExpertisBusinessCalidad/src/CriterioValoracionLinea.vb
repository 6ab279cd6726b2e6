' Keeps the band lines of a valuation criterion. CriterioValoracion.CalificacionSuministro reads
' their Hasta and IDDemerito values, filtered by IDCriterio, to pick the demerit of a delivery
' outside its margin. Saving a line requires IDCriterio and numbers any line that lacks an
' IDLineaCriterio.
Imports Cyrinex.Expertis.Engine.BE
Imports System.Data
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL


Public Class CriterioValoracionLinea
    Inherits BusinessHelper

#Region "Constantes"
    Private Const cnEntidad As String = "tbMaestroCriterioValoracionLinea"
#End Region

#Region "Constructores"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
#End Region
#Region "RegisterValidateTask"
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)

    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDCriterio")) = 0 Then ApplicationService.GenerateError("El Criterio es un dato obligatorio.")

    End Sub

#End Region

#Region "Register update task"
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)

        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)

    End Sub
    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' New and edited rows both get an auto number when IDLineaCriterio is empty, so a key
        ' cleared by an edit is refilled. An existing key is left as it is.
        If data.RowState = DataRowState.Added _
            Or data.RowState = DataRowState.Modified Then
            If Length(data("IDLineaCriterio")) = 0 Then
                data("IDLineaCriterio") = AdminData.GetAutoNumeric()
            End If
        End If

    End Sub
#End Region



End Class
