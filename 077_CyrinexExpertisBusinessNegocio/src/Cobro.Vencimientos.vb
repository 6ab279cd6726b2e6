Partial Public Class Cobro

    ''' <summary>
    ''' The due dates to make collections of (each row: IDCliente, FechaVencimiento, ImpVencimientoA in the
    ''' currency of the company, and, if the table has them, IDFormaPago, IDClienteBanco, IDObra), and
    ''' whether they are a promotion's due dates (IDLocalVencimiento of ObraPromoLocalVencimiento), which
    ''' then take the collection made (IDCobro, CobroGenerado).
    ''' </summary>
    <Serializable()> Public Class dataInsertarCobros
        Public Vencimientos As DataTable
        Public VencimientosPromocion As Boolean
        Public Sub New(ByVal Vencimientos As DataTable, ByVal VencimientosPromocion As Boolean)
            Me.Vencimientos = Vencimientos
            Me.VencimientosPromocion = VencimientosPromocion
        End Sub
    End Class

    ''' <summary>
    ''' One collection per due date, pending (Situacion 0, not posted): its customer and title (the
    ''' customer's name), due date, amount (in the currency of the company; ImpVencimiento and
    ''' ImpVencimientoB through its exchange), payment method (the row's, else the customer's), bank of
    ''' the customer and project, and the default year of its date. A promotion's due dates are marked
    ''' with their collection. All in one transaction.
    ''' </summary>
    <Task()> Public Shared Sub InsertarCobros(ByVal data As dataInsertarCobros, ByVal services As ServiceProvider)
        If data Is Nothing OrElse data.Vencimientos Is Nothing OrElse data.Vencimientos.Rows.Count = 0 Then Exit Sub
        Dim monedaA As MonedaInfo = services.GetService(Of MonedaCache)().MonedaA
        Dim cambioB As Double = IIf(monedaA.CambioB = 0, 1, monedaA.CambioB)
        Dim dtCobro As DataTable = New Cobro().AddNew()
        Dim oVto As BusinessHelper = Nothing
        Dim dtVtos As DataTable = Nothing
        If data.VencimientosPromocion Then oVto = BusinessHelper.CreateBusinessObject("ObraPromoLocalVencimiento")
        Dim cols As DataColumnCollection = data.Vencimientos.Columns

        For Each dr As DataRow In data.Vencimientos.Rows
            Dim drCobro As DataRow = dtCobro.NewRow
            drCobro("IDCobro") = AdminData.GetAutoNumeric
            drCobro("IDCliente") = dr("IDCliente")
            Dim dtClte As DataTable = New Cliente().SelOnPrimaryKey(dr("IDCliente"))
            If dtClte.Rows.Count > 0 Then drCobro("Titulo") = dtClte.Rows(0)("DescCliente")
            Dim formaPago As Object = IIf(cols.Contains("IDFormaPago"), dr("IDFormaPago"), DBNull.Value)
            If Length(formaPago) = 0 AndAlso dtClte.Rows.Count > 0 Then formaPago = dtClte.Rows(0)("IDFormaPago")
            drCobro("IDFormaPago") = formaPago
            If cols.Contains("IDClienteBanco") AndAlso Length(dr("IDClienteBanco")) > 0 Then drCobro("IDClienteBanco") = dr("IDClienteBanco")
            If cols.Contains("IDObra") AndAlso dtCobro.Columns.Contains("IDObra") Then drCobro("IDObra") = dr("IDObra")
            drCobro("FechaVencimiento") = dr("FechaVencimiento")
            Dim importeA As Double = xRound(Nz(dr("ImpVencimientoA"), 0), monedaA.NDecimalesImporte)
            drCobro("IDMoneda") = monedaA.ID
            drCobro("CambioA") = 1
            drCobro("CambioB") = cambioB
            drCobro("ImpVencimiento") = importeA
            drCobro("ImpVencimientoA") = importeA
            drCobro("ImpVencimientoB") = xRound(importeA * cambioB, monedaA.NDecimalesImporte)
            drCobro("Situacion") = enumCobroSituacion.Pendiente
            drCobro("Contabilizado") = 0
            dtCobro.Rows.Add(drCobro)

            If data.VencimientosPromocion Then
                Dim dtV As DataTable = oVto.SelOnPrimaryKey(dr("IDLocalVencimiento"))
                If dtV.Rows.Count > 0 Then
                    dtV.Rows(0)("IDCobro") = drCobro("IDCobro")
                    dtV.Rows(0)("CobroGenerado") = True
                    If dtVtos Is Nothing Then dtVtos = dtV.Clone
                    dtVtos.ImportRow(dtV.Rows(0))
                End If
            End If
        Next

        AdminData.BeginTx()
        Try
            BusinessHelper.UpdateTable(GetType(Cobro).Name, dtCobro)
            If Not dtVtos Is Nothing Then BusinessHelper.UpdateTable("ObraPromoLocalVencimiento", dtVtos)
            AdminData.CommitTx(True)
        Catch
            AdminData.RollBackTx(True)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Deletes a collection (through its business object's delete rules); the promotion's due dates it
    ''' was made from lose it (IDCobro, CobroGenerado).
    ''' </summary>
    <Task()> Public Shared Sub DeleteCobro(ByVal IDCobro As Integer, ByVal services As ServiceProvider)
        Dim oCobro As New Cobro
        Dim dt As DataTable = oCobro.SelOnPrimaryKey(IDCobro)
        If dt.Rows.Count = 0 Then Exit Sub
        Dim oVto As BusinessHelper = BusinessHelper.CreateBusinessObject("ObraPromoLocalVencimiento")
        Dim dtVtos As DataTable = oVto.Filter(New NumberFilterItem("IDCobro", IDCobro))
        For Each drV As DataRow In dtVtos.Rows
            drV("IDCobro") = DBNull.Value
            drV("CobroGenerado") = False
        Next
        AdminData.BeginTx()
        Try
            If dtVtos.Rows.Count > 0 Then BusinessHelper.UpdateTable("ObraPromoLocalVencimiento", dtVtos)
            oCobro.Delete(dt)
            AdminData.CommitTx(True)
        Catch
            AdminData.RollBackTx(True)
            Throw
        End Try
    End Sub

End Class
