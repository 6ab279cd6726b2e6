''' <summary>
''' The gifts of a promotion's article line (tbPromocionRegalo: IDPromocionRegalo, IDPromocionLinea,
''' the article given IDArticuloRegalo and its quantity QRegalo), kept in 222's MntoPromocion below
''' the line they belong to.
''' </summary>
Public Class PromocionRegalo
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbPromocionRegalo"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Length(data("IDPromocionRegalo")) = 0 Then data("IDPromocionRegalo") = AdminData.GetAutoNumeric
    End Sub
End Class
