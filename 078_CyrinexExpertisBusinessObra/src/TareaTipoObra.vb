' Business entity over the tbTareaTipoObra table that links predefined tasks to project types; on
' save, each new row gets an autonumeric key.
Imports Cyrinex.Expertis.Engine

Public Class TareaTipoObra
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbTareaTipoObra"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)

        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
    End Sub

    ''' <summary>
    ''' Only rows in Added state with an empty IDTareaTipoObra get a key, so a key set by the caller
    ''' is kept and updated rows are never renumbered.
    ''' </summary>
    <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> _
        Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDTareaTipoObra")) = 0 Then
                data("IDTareaTipoObra") = Engine.DAL.AdminData.GetAutoNumeric
            End If
        End If
    End Sub
End Class
