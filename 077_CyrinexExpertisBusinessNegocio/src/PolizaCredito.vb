''' <summary>Credit policies of an own bank (tbMaestroPolizaCredito): limit, interests, fees and dates; kept by 145's MntoPolizaCredito and listed by CIPolizaCredito. A new policy is numbered (IDPolizaCredito) when saved.</summary>
Public Class PolizaCredito
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroPolizaCredito"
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

    ''' <summary>A new row with no IDPolizaCredito gets the next number.</summary>
    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Length(data("IDPolizaCredito")) = 0 Then
            data("IDPolizaCredito") = AdminData.GetAutoNumeric
        End If
    End Sub
End Class
