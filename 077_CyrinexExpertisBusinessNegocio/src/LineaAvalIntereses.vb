''' <summary>Fee brackets of a guarantee line (tbMaestroLineaAvalIntereses: amount from, amount to, percentage, minimum), shown by 145's MntoLineaAval. A new bracket is numbered (IDLineaAvalInteres) when saved.</summary>
Public Class LineaAvalIntereses
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroLineaAvalIntereses"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    ''' <summary>A new row with no IDLineaAvalInteres gets the next number.</summary>
    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Length(data("IDLineaAvalInteres")) = 0 Then
            data("IDLineaAvalInteres") = AdminData.GetAutoNumeric
        End If
    End Sub
End Class
