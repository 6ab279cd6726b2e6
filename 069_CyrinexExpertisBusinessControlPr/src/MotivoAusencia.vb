' Registers row validation for the tbMotivoAusencia entity on top of the base BusinessHelper
' tasks: the key and the description must not be empty, and a new or re-keyed row must not reuse a
' key already stored. Each task raises its error through ApplicationService.GenerateError.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE

Public Class MotivoAusencia
    Inherits BusinessHelper

    Const cnEntidad As String = "tbMotivoAusencia"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)
        ' Added after the base class tasks; the three run in the order listed.
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClavePrimaria)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDescripcion)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClaveDuplicada)
    End Sub

    <Task()> Public Shared Sub ValidarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDMotivo")) = 0 Then ApplicationService.GenerateError("La Clave de Motivo es un dato Obligatorio.")
    End Sub

    <Task()> Public Shared Sub ValidarDescripcion(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("DescMotivo")) = 0 Then ApplicationService.GenerateError("La Descripción del Motivo de Ausencia es un dato obligatorio.")
    End Sub

    <Task()> Public Shared Sub ValidarClaveDuplicada(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Looks up the key only for Added rows or Modified rows whose IDMotivo differs from its
        ' original value, so an unchanged row is not matched against its own stored record.
        If data.RowState = DataRowState.Added OrElse (data.RowState = DataRowState.Modified AndAlso AreDifferents(data("IDMotivo"), _
        data("IDMotivo", DataRowVersion.Original))) Then
            Dim f As New MotivoAusencia
            Dim dt As DataTable = f.SelOnPrimaryKey(data("IDMotivo"))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then ApplicationService.GenerateError("La Clave: | ya existe en la base de datos.|Por favor, revise los datos.", data("IDMotivo"), vbNewLine)
        End If
    End Sub
End Class
