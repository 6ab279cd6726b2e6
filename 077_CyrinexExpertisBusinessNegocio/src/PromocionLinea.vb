''' <summary>
''' The articles of a promotion (tbPromocionLinea: IDPromocionLinea, IDPromocion, IDArticulo, the
''' quantity ordered each gift goes with QPedida, the order's minimum and maximum QMinPedido and
''' QMaxPedido, the most that may be promoted QMaxPromocionable and what has been QPromocionada),
''' kept in 222's MntoPromocion; their gifts are PromocionRegalo.
''' </summary>
Public Class PromocionLinea
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbPromocionLinea"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added AndAlso Length(data("IDPromocionLinea")) = 0 Then data("IDPromocionLinea") = AdminData.GetAutoNumeric
    End Sub

    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As BusinessProcesses.Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        deleteProcess.AddTask(Of DataRow)(AddressOf BorrarRegalos)
    End Sub

    ''' <summary>A line's gifts go with it.</summary>
    <Task()> Public Shared Sub BorrarRegalos(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim id As Object = data("IDPromocionLinea", DataRowVersion.Original)
        If Length(id) = 0 Then Exit Sub
        Dim regalo As New PromocionRegalo
        Dim dt As DataTable = regalo.Filter(New NumberFilterItem("IDPromocionLinea", id))
        If dt.Rows.Count > 0 Then regalo.Delete(dt)
    End Sub
End Class
