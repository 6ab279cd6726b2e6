''' <summary>The guarantees issued under a guarantee line (tbMaestroLineaAvalLinea: class, work, amount, state, notes), shown by 145's MntoLineaAval through vLineaAvalLinea. A new guarantee is numbered (IDLineaAvalLinea) when saved.</summary>
Public Class LineaAvalLinea
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroLineaAvalLinea"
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

    ''' <summary>A new row with no IDLineaAvalLinea gets the next number.</summary>
    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Length(data("IDLineaAvalLinea")) = 0 Then
            data("IDLineaAvalLinea") = AdminData.GetAutoNumeric
        End If
    End Sub
End Class
