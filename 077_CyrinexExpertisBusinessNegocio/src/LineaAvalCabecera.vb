''' <summary>Guarantee lines granted by an own bank (tbMaestroLineaAvalCabecera): amount, dates, fees; kept by 145's MntoLineaAval. A new line is numbered (IDLineaAval) when saved.</summary>
Public Class LineaAvalCabecera
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroLineaAvalCabecera"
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

    ''' <summary>A new row with no IDLineaAval gets the next number.</summary>
    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Length(data("IDLineaAval")) = 0 Then
            data("IDLineaAval") = AdminData.GetAutoNumeric
        End If
    End Sub
End Class
