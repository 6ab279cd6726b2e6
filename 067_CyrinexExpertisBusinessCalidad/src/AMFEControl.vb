' Business entity for tbAMFEControl that validates each row for a failure mode, a description and
' an optional Deteccion score. On update it gives rows without an IDControl a generated number.
' Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Public Class AMFEControl
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbAMFEControl"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region "Validación"

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDatosObligatorios)
    End Sub

    <Task()> Public Shared Sub ValidarDatosObligatorios(ByVal data As DataRow, ByVal services As ServiceProvider)

        If Length(data("IDModoFallo")) = 0 Then
            ApplicationService.GenerateError("El Modo Fallo es un dato obligatorio.")
        End If

        If Length(data("DescControl")) = 0 Then
            ApplicationService.GenerateError("La descripción es un dato obligatorio.")
        End If

        ' Deteccion is optional, so a null value skips the range check. Otherwise 0 through 10
        ' inclusive pass: 10 is accepted, while 11 or -1 is rejected.
        If Not IsDBNull(data("Deteccion")) Then
            If data("Deteccion") < 0 OrElse data("Deteccion") > 10 Then
                ApplicationService.GenerateError("El valor de Gravedad es un número comprendido entre 0 y 10 ")
            End If
        End If
    End Sub

#End Region

#Region "Actualización"

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)

        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
    End Sub

    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' Only Added or Modified rows are considered, and an IDControl that is already filled is
        ' never overwritten.
        If data.RowState = DataRowState.Added Or data.RowState = DataRowState.Modified Then

            If Length(data("IDControl")) = 0 Then
                data("IDControl") = AdminData.GetAutoNumeric
            End If

        End If

    End Sub

#End Region

End Class
