''' <summary>
''' The representatives of a customer and the commission percentage agreed with each
''' (tbClienteRepresentante): for one article, or for any article, whose row has an empty IDArticulo
''' (the key takes no null). Kept from the customer (016 MntoClientes) and from the representative
''' (102 MntoRepresentante).
''' </summary>
Public Class ClienteRepresentante
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbClienteRepresentante"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf ArticuloCualquiera)
    End Sub

    ''' <summary>A commission given with no article is the one for any article.</summary>
    <Task()> Public Shared Sub ArticuloCualquiera(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso data.IsNull("IDArticulo") Then data("IDArticulo") = String.Empty
    End Sub
End Class
