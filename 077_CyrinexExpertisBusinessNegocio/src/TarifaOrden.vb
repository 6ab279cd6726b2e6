''' <summary>
''' The tariffs in course in their order (tbTarifaOrden: IDTarifa, Orden), kept by 059's
''' MntoTarifaCurso: a tariff put in the list goes last; its order is changed afterwards.
''' </summary>
Public Class TarifaOrden
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbTarifaOrden"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarOrden)
    End Sub

    ''' <summary>A tariff added without an order takes the one after the last.</summary>
    <Task()> Public Shared Sub AsignarOrden(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState <> DataRowState.Added OrElse Length(data("Orden")) > 0 Then Exit Sub
        Dim ultimo As Integer = 0
        For Each dr As DataRow In New TarifaOrden().Filter(New Filter).Rows
            ultimo = Math.Max(ultimo, CInt(Nz(dr("Orden"), 0)))
        Next
        data("Orden") = ultimo + 1
    End Sub
End Class
