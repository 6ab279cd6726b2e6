''' <summary>
''' The quantity tiers of a representative's commission (tbComisionCantidad, keyed by an autonumeric
''' IDComisionCantidad): from QDesde units on, the commission is Comision, a percentage when
''' Porcentaje is set or else an amount per unit. A new row saved without its id gets the next value.
''' </summary>
Public Class ComisionCantidad
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbComisionCantidad"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Length(data("IDComisionCantidad")) = 0 Then data("IDComisionCantidad") = AdminData.GetAutoNumeric
    End Sub
End Class
