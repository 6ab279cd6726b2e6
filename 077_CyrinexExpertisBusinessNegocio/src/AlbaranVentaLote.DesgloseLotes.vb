Option Compare Text

Partial Public Class AlbaranVentaLote

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As BusinessProcesses.Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarIdentificador)
    End Sub

    ''' <summary>A new lot row of a line (002's lot dialog) takes its key (IDLineaLote) from the counter.</summary>
    <Task()> Public Shared Sub AsignarIdentificador(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Deleted Then Exit Sub
        If Length(data("IDLineaLote")) = 0 Then data("IDLineaLote") = AdminData.GetAutoNumeric()
    End Sub

    ''' <summary>The lots a sales note line is served from, as the lot dialog gives them (001's line screen).</summary>
    <Serializable()> Public Class DataInsertLoteLin
        Public Lotes() As StockData
        Public IDLineaAlbaran As Integer
        Public Sub New(ByVal Lotes() As StockData, ByVal IDLineaAlbaran As Integer)
            Me.Lotes = Lotes
            Me.IDLineaAlbaran = IDLineaAlbaran
        End Sub
    End Class

    ''' <summary>
    ''' Keeps the breakdown of a sales note line into lots (tbAlbaranVentaLote): a row per lot with its
    ''' quantity (Cantidad and QInterna), location and second-unit quantity; the line's earlier
    ''' breakdown goes. The line's stock update takes the stock out lot by lot.
    ''' </summary>
    <Task()> Public Shared Sub InsertarDesgloseLoteLinea(ByVal data As DataInsertLoteLin, ByVal services As ServiceProvider)
        Dim oLote As New AlbaranVentaLote
        Dim dtAnt As DataTable = oLote.Filter(New NumberFilterItem("IDLineaAlbaran", data.IDLineaAlbaran))
        For Each dr As DataRow In dtAnt.Rows
            dr.Delete()
        Next
        If dtAnt.Rows.Count > 0 Then BusinessHelper.UpdateTable(GetType(AlbaranVentaLote).Name, dtAnt)
        If data.Lotes Is Nothing Then Exit Sub

        Dim dt As DataTable = oLote.AddNew()
        For Each s As StockData In data.Lotes
            If s Is Nothing OrElse s.Cantidad = 0 Then Continue For
            Dim dr As DataRow = dt.NewRow
            dr("IDLineaLote") = AdminData.GetAutoNumeric
            dr("IDLineaAlbaran") = data.IDLineaAlbaran
            dr("Lote") = IIf(Length(s.Lote) > 0, s.Lote, s.NSerie)
            dr("Ubicacion") = s.Ubicacion
            dr("Cantidad") = s.Cantidad
            dr("QInterna") = s.Cantidad
            dr("QInterna2") = s.Cantidad2
            dt.Rows.Add(dr)
        Next
        If dt.Rows.Count > 0 Then BusinessHelper.UpdateTable(GetType(AlbaranVentaLote).Name, dt)
    End Sub

End Class
