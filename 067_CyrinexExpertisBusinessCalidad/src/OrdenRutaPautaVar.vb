' Business helper for the order route variable line entity. It adds a task to the standard update
' process that gives an auto-numeric ID to any added or modified row whose line ID is blank.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DataDesign
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine

Public Class OrdenRutaPautaVar
    Inherits BE.BusinessHelper

    ''' <summary>
    ''' Entity name handed to the base helper, which ties this class to that table.
    ''' </summary>
    Private Const cnEntidad As String = "tbOrdenRutaPautaVar"

    Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks( _
        ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        ' The task is added after the base class has registered its own tasks.
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
    End Sub

#Region " Las rutinas insertadas manualmente pueden modificarse o eliminarse "

    ''' <summary>
    ''' A variable line ID is generated only when blank, so the IDs set by
    ''' OrdenRutaPauta.ControlDeProceso are kept.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Deleted and unchanged rows are skipped, so their IDs are left alone.
        If data.RowState = DataRowState.Added Or data.RowState = DataRowState.Modified Then
            If Length(data("IDLineaPautaOFVar")) = 0 Then
                data("IDLineaPautaOFVar") = AdminData.GetAutoNumeric
            End If
        End If
    End Sub

#End Region

End Class
