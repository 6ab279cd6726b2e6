' Business entity for survey questions stored in tbRHEncuestaPregunta; when rows are saved, new
' questions without an ID receive an auto-numeric IDPregunta.
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Namespace Expertis.Business.RH

Public Class RHEncuestaPregunta
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    
    Private Const cnEntidad As String = "tbRHEncuestaPregunta"
    
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarValoresVacios)
    End Sub
    
    ''' <summary>
    ''' Only added rows with an empty IDPregunta are numbered; supplied IDs and modified rows are
    ''' left unchanged.
    ''' </summary>
    <Task()> Public Shared Sub AsignarValoresVacios(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDPregunta")) = 0 Then data("IDPregunta") = AdminData.GetAutoNumeric
        End If
    End Sub
    
End Class

End Namespace
