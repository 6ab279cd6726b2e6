' Business entity for tbAMFEEfecto. Validation requires a failure mode and a description, and
' bounds the optional Gravedad score to 0 through 10. It also writes defaults into the row,
' turning null Seguridad and Significativa flags into False. The update task then gives new or
' edited rows lacking IDEfecto a generated number. Option Compare Text makes string comparisons in
' this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Public Class AMFEEfecto
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbAMFEEfecto"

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

        If Length(data("DescEfecto")) = 0 Then
            ApplicationService.GenerateError("La descripción es un dato obligatorio.")
        End If

        ' A null Gravedad is allowed; a value of 7 passes, while 12 or -3 is rejected.
        If Not IsDBNull(data("Gravedad")) Then
            If data("Gravedad") < 0 OrElse data("Gravedad") > 10 Then
                ApplicationService.GenerateError("El valor de Gravedad es un número comprendido entre 0 y 10 ")
            End If
        End If

        ' Validation here also changes the row: a null Seguridad becomes False, so later tasks see
        ' a definite Boolean.
        If IsDBNull(data("Seguridad")) OrElse (Not IsDBNull(data("Seguridad")) AndAlso Length(data("Seguridad")) < 0) Then
            data("Seguridad") = False
        End If

        ' Significativa gets the same null-to-False default.
        If IsDBNull(data("Significativa")) OrElse (Not IsDBNull(data("Significativa")) AndAlso Length(data("Significativa")) < 0) Then
            data("Significativa") = False
        End If

    End Sub

#End Region

#Region "Actualización"

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)

        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
    End Sub

    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)

        ' The identifier is filled only for Added or Modified rows whose IDEfecto is empty.
        If data.RowState = DataRowState.Added Or data.RowState = DataRowState.Modified Then

            If Length(data("IDEfecto")) = 0 Then
                data("IDEfecto") = AdminData.GetAutoNumeric
            End If

        End If

    End Sub

#End Region

End Class
