''' <summary>Guarantees received from suppliers (tbAvalProveedor: supplier, work, amount, due date, state), kept by 145's MntoAvalProveedor through vMntoAvalProveedor. A new guarantee is numbered (IDAvalProveedor) when saved.</summary>
Public Class AvalProveedor
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbAvalProveedor"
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

    ''' <summary>A new row with no IDAvalProveedor gets the next number.</summary>
    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Length(data("IDAvalProveedor")) = 0 Then
            data("IDAvalProveedor") = AdminData.GetAutoNumeric
        End If
    End Sub
End Class
