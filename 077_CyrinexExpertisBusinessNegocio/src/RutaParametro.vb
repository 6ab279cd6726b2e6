''' <summary>
''' The parameters of a route operation (tbRutaParametro, keyed by ID; 004 frmRutaParametro): the
''' operation IDRutaOp takes the parameter IDParametro with its description and value, in Secuencia
''' order.
''' </summary>
Public Class RutaParametro
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbRutaParametro"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Length(data("ID")) = 0 Then data("ID") = AdminData.GetAutoNumeric
    End Sub

End Class

''' <summary>
''' The parameters an operation offers (tbOperacionDetalle, keyed by IDParametro): the operation
''' IDOperacion, the parameter's description DescParametro and its usual value Valor, which a
''' route operation takes as its own (frmRutaParametro).
''' </summary>
Public Class OperacionDetalle
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbOperacionDetalle"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

End Class
