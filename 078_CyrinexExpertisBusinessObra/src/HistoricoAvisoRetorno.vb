' Business entity over the return-notice history, whose rows AvisoRetorno.NuevoAvisoHistorico
' writes. Its update process adds a step that numbers new rows that arrive without an ID.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL

Public Class HistoricoAvisoRetorno
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbHistoricoAvisoRetorno"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

#Region " Update "
    Protected Overloads Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIDAvisoRetorno)
    End Sub

    ''' <summary>
    ''' Runs per row on update. Only Added rows with an empty IDAvisoRetorno get a new number, so
    ''' any ID set beforehand is kept.
    ''' </summary>
    <Task()> Public Shared Sub AsignarIDAvisoRetorno(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Length(data("IDAvisoRetorno")) = 0 Then
            data("IDAvisoRetorno") = AdminData.GetAutoNumeric
        End If
    End Sub
#End Region



End Class
