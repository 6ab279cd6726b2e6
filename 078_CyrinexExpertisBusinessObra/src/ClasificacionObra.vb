' Business entity for the project classification master table. Its validation rejects any row
' without a description, and for new rows only, rejects a row that lacks a classification ID or
' whose ID already exists in the table. The three checks are registered in this order, after those
' of the base class.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class ClasificacionObra
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbMaestroClasificacionObra"

#Region " Métodos de Registro "

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
    Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterValidateTasks(validateProcess)

        validateProcess.AddTask(Of DataRow)(AddressOf ValidarDescClasificacion)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClasificacion)
        validateProcess.AddTask(Of DataRow)(AddressOf ValidarClaveDuplicada)
    End Sub


#End Region

#Region " Tareas de Validación "

    <Task()> Public Shared Sub ValidarDescClasificacion(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("DescClasificacionObra")) = 0 Then
            ApplicationService.GenerateError("La descripción es un dato obligatorio.")
        End If
    End Sub
    <Task()> Public Shared Sub ValidarClasificacion(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Rows that were already saved skip this check, so only new rows must supply an ID here.
        If data.RowState = DataRowState.Added AndAlso Length(data("IDClasificacionObra")) = 0 Then
            ApplicationService.GenerateError("La Clasificación es un dato obligatorio")
        End If
    End Sub
    <Task()> Public Shared Sub ValidarClaveDuplicada(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            Dim dt As DataTable
            Dim oClasificacionObra As New ClasificacionObra
            ' A separate instance looks the key up among stored rows; any row found means the new
            ' key is already taken.
            dt = oClasificacionObra.SelOnPrimaryKey(data("IDClasificacionObra"))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ApplicationService.GenerateError("La Clasificación introducida ya existe.")
            End If
        End If
    End Sub

#End Region

End Class
