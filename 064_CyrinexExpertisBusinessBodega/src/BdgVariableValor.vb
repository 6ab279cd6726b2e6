''' <summary>
''' The values a list variable may take (tbBdgVariableValor, keyed by an autonumeric IDVariableValor:
''' IDVariable, Valor as text or ValorNumerico, and the Color it is shown in), kept from 005's
''' BdgVariable. A new row saved without its id gets the next value.
''' </summary>
Public Class BdgVariableValor
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgVariableValor"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Cyrinex.Expertis.Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    <Cyrinex.Expertis.Engine.BE.BusinessProcesses.Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As Cyrinex.Expertis.Engine.BE.BusinessProcesses.ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Cyrinex.Expertis.Engine.[Global].Length(data("IDVariableValor")) = 0 Then data("IDVariableValor") = Cyrinex.Expertis.Engine.DAL.AdminData.GetAutoNumeric
    End Sub
End Class
