''' <summary>Interest brackets of an own bank's credit policy (tbBancoPropioIntereses: amount from, amount to, interest), shown in 145's MntoBancosPropios. A new bracket is numbered (IDBancoPropioInteres) when saved.</summary>
Public Class BancoPropioIntereses
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbBancoPropioIntereses"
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

    ''' <summary>A new row with no IDBancoPropioInteres gets the next number.</summary>
    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Length(data("IDBancoPropioInteres")) = 0 Then
            data("IDBancoPropioInteres") = AdminData.GetAutoNumeric
        End If
    End Sub
End Class
