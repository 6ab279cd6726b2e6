' Business helper for tbObraDocumImprimir rows that adds one step to the base update process: a
' new row that arrives without an IDObraDocum is given one from AdminData.GetAutoNumeric.
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine

Namespace Global.Cyrinex.Expertis.Business.Obra
Public Class ObraDocumImprimir
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Const cnEntidad As String = "tbObraDocumImprimir"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIDObraDocum)
    End Sub

    <Task()> Public Shared Sub AsignarIDObraDocum(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Only rows still in the Added state are touched. A key the caller already filled in is
        ' kept.
        If data.RowState = DataRowState.Added Then
            If Length(data("IDObraDocum")) = 0 Then
                data("IDObraDocum") = AdminData.GetAutoNumeric
            End If
        End If
    End Sub
End Class
End Namespace
