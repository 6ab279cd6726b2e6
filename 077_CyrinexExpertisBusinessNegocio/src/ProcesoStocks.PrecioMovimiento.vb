Partial Public Class ProcesoStocks

    ''' <summary>
    ''' The article and warehouse whose last movement price is sought: movements of the kind asked
    ''' (TipoMovimiento: inventory, output or input) up to Fecha; IDLineaMovimiento, when given, is a
    ''' movement left out (the one being valued itself).
    ''' </summary>
    <Serializable()> Public Class DataPrecioMovimiento
        Public IDArticulo As String
        Public IDAlmacen As String
        Public Fecha As Date
        Public Cantidad As Double
        Public TipoMovimiento As enumtpmTipoMovimiento
        Public IDLineaMovimiento As Integer

        Public Sub New(ByVal IDArticulo As String, ByVal IDAlmacen As String, ByVal Fecha As Date, ByVal Cantidad As Double, ByVal TipoMovimiento As enumtpmTipoMovimiento, ByVal IDLineaMovimiento As Integer)
            Me.IDArticulo = IDArticulo
            Me.IDAlmacen = IDAlmacen
            Me.Fecha = Fecha
            Me.Cantidad = Cantidad
            Me.TipoMovimiento = TipoMovimiento
            Me.IDLineaMovimiento = IDLineaMovimiento
        End Sub
    End Class

    ''' <summary>
    ''' The prices (PrecioA, PrecioB) and date (FechaDocumento) of the last stock movement
    ''' (tbHistoricoMovimiento) of the article in the warehouse up to the date: an input is a
    ''' movement that adds stock (Cantidad above 0), an output one that takes it (below 0), an
    ''' inventory one of the inventory type. Nothing when there is none.
    ''' </summary>
    <Task()> Public Shared Function PrecioMovimiento(ByVal data As DataPrecioMovimiento, ByVal services As ServiceProvider) As Hashtable
        If Length(data.IDArticulo) = 0 Then Return Nothing
        Dim f As New Filter
        f.Add(New StringFilterItem("IDArticulo", data.IDArticulo))
        If Length(data.IDAlmacen) > 0 Then f.Add(New StringFilterItem("IDAlmacen", data.IDAlmacen))
        If data.Fecha <> Date.MinValue Then f.Add(New DateFilterItem("FechaDocumento", FilterOperator.LessThanOrEqual, data.Fecha))
        If data.IDLineaMovimiento > 0 Then f.Add(New NumberFilterItem("IDLineaMovimiento", FilterOperator.NotEqual, data.IDLineaMovimiento))
        Select Case data.TipoMovimiento
            Case enumtpmTipoMovimiento.tpmInput
                f.Add(New NumberFilterItem("Cantidad", FilterOperator.GreaterThan, 0))
            Case enumtpmTipoMovimiento.tpmOutput
                f.Add(New NumberFilterItem("Cantidad", FilterOperator.LessThan, 0))
            Case Else
                f.Add(New NumberFilterItem("IDTipoMovimiento", CInt(enumTipoMovimiento.tmInventario)))
        End Select
        Dim dt As DataTable = AdminData.GetData("tbHistoricoMovimiento", f, "IDLineaMovimiento, FechaDocumento, PrecioA, PrecioB", "FechaDocumento DESC, IDLineaMovimiento DESC")
        If dt.Rows.Count = 0 Then Return Nothing
        Dim h As New Hashtable
        h("PrecioA") = Nz(dt.Rows(0)("PrecioA"), 0)
        h("PrecioB") = Nz(dt.Rows(0)("PrecioB"), 0)
        h("FechaDocumento") = dt.Rows(0)("FechaDocumento")
        Return h
    End Function

End Class
