' Defines the business entity over tbMaestroCuestion, adding a required-field check to validation
' and an ID assignment to update. Rows need DescCuestion and TipoCuestion. On insert, an empty
' IDCuestion is filled from AdminData.GetAutoNumeric, so callers may leave the key blank.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine.BE.ApplicationService
Imports Cyrinex.Expertis.Engine.DN.DNApplicationService
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Public Class Cuestion
    Inherits BusinessHelper

#Region " Código generado por el Asistente para tipos de negocios "

    Private Const cnEntidad As String = "tbMaestroCuestion"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

        Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Process)
            MyBase.RegisterValidateTasks(validateProcess)

            validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
        End Sub

        <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

            If Length(data("DescCuestion")) = 0 Then
                ApplicationService.GenerateError("La Descripción es un dato obligatorio.")
            End If

            If Length(data("TipoCuestion")) = 0 Then
                ApplicationService.GenerateError("El Tipo de Cuestion es un dato obligatorio.")
            End If

        End Sub

        ''' <summary>
        ''' AsignarValoresVacios is appended after the base helper's own update tasks.
        ''' </summary>
        Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
            MyBase.RegisterUpdateTasks(updateProcess)

            updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
        End Sub

        <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
            ' Only added rows get a number. Existing rows keep their IDCuestion, and an added row
            ' that already has one is left as it is.
            If data.RowState = DataRowState.Added Then

                If Length(data("IDCuestion")) = 0 Then
                    data("IDCuestion") = AdminData.GetAutoNumeric()
                End If

            End If
        End Sub

#End Region

End Class
