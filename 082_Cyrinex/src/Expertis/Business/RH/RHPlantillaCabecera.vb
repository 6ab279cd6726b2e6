' Maintains risk template headers in tbRHPlantillaCabecera. Validation requires IDPlantilla and
' DescPlantilla, and for a new row it rejects an IDPlantilla that already exists. For saving,
' three tasks are registered after the base ones, in this order: Comunes.UpdateEntityRow,
' Comunes.MarcarComoActualizado and ProcesosPlantillaRiesgos.InsertarRevision.
Option Compare Text

Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BELogic
Imports Cyrinex.Expertis.Engine.Mensajes
Imports Cyrinex.Expertis.Business.BusinessEnum

Namespace Expertis.Business.RH
Public Class RHPlantillaCabecera
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbRHPlantillaCabecera"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region "+ Task de eventos de BusinessHelper"

#Region "+ Validate"

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
        MyBase.RegisterValidateTasks(validateProcess)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        ' Registered after the presence check, so the key lookup comes after IDPlantilla has been
        ' required.
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDPlantilla")) = 0 Then
            ApplicationService.GenerateError("El Código es un dato obligatorio.")
        End If
        If Length(data("DescPlantilla")) = 0 Then
            ApplicationService.GenerateError("La descripción es un dato obligatorio.")
        End If
    End Sub

    ''' <summary>
    ''' The duplicate check applies only to Added rows, because the stored copy of an existing row
    ''' would always match its own key.
    ''' </summary>
    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then

            Dim Bruta As New RHPlantillaCabecera

            Dim dt As DataTable = Bruta.SelOnPrimaryKey(data("IDPlantilla"))

            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ApplicationService.GenerateError("Ya existe este Código en la base de datos.")
            End If

        End If
    End Sub

#End Region

#Region "+ Update y Delete"

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf Comunes.UpdateEntityRow)
        updateProcess.AddTask(Of DataRow)(AddressOf Comunes.MarcarComoActualizado)
        updateProcess.AddTask(Of DataRow)(AddressOf ProcesosPlantillaRiesgos.InsertarRevision)
    End Sub

#End Region
#End Region
End Class
End Namespace
