' Business entity for the tbCfgRutaCondicion table; its only added behaviour is the update task
' that gives new rows an automatic IDRutaCondicion.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL.AdminData

Public Class CfgRutaCondicion

    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbCfgRutaCondicion"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region "Comprobaciones en el update"

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' A row keeps a key it already has; only Added rows with an empty IDRutaCondicion receive
        ' GetAutoNumeric.
        If data.RowState = DataRowState.Added AndAlso Length(data("IDRutaCondicion")) = 0 Then
            data("IDRutaCondicion") = GetAutoNumeric()
        End If
    End Sub

#End Region

End Class
