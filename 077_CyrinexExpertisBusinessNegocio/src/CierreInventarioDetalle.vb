''' <summary>
''' The lines of an inventory closing (tbCierreInventarioDetalle): an article in a warehouse, its
''' stock at the closing date, its prices by each valuation criterion (standard, FIFO by date, FIFO
''' by movement, average, last purchase), the criterion that values it and the resulting warehouse
''' price and value. The closing screen (014) recalculates them.
''' </summary>
Public Class CierreInventarioDetalle
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbCierreInventarioDetalle"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    ''' <summary>Some closing lines (they carry IDDetalle) and the date of their stock.</summary>
    <Serializable()> Public Class DatosRecalcStockAFecha
        Public DtDatos As DataTable
        Public FechaCierre As Date
    End Class

    ''' <summary>Some lines of the closing of a fiscal year and period whose prices are recalculated.</summary>
    <Serializable()> Public Class DatosRecalcPrecio
        Public IDEjercicio As String
        Public Periodo As Integer
        Public DtDatos As DataTable
    End Class

    ''' <summary>Some closing lines and the valuation criterion they take.</summary>
    <Serializable()> Public Class DatosNuevoCritVal
        Public DtDatos As DataTable
        Public NuevoCriterio As enumtaValoracion
    End Class

    ''' <summary>The stock of the checked lines at the date, their value at it, and the proposal's check again.</summary>
    <Task()> Public Shared Sub RecalcularStockAFecha(ByVal data As DatosRecalcStockAFecha, ByVal services As ServiceProvider)
        Dim dt As DataTable = LineasMarcadas(data.DtDatos)
        For Each dr As DataRow In dt.Rows
            CalcularStock(dr, data.FechaCierre)
            AplicarCriterio(dr)
        Next
        BusinessHelper.UpdateTable(GetType(CierreInventarioDetalle).Name, dt)
        ComprobarCierres(dt)
    End Sub

    ''' <summary>The prices of the checked lines at the closing date of their period, their warehouse price and value, and the proposal's check again.</summary>
    <Task()> Public Shared Sub RecalcularPrecio(ByVal data As DatosRecalcPrecio, ByVal services As ServiceProvider)
        Dim FechaHasta As Date = FechaCierrePeriodo(data.IDEjercicio, data.Periodo)
        If FechaHasta = Date.MinValue Then ApplicationService.GenerateError("El Período seleccionado no es válido. La Fecha de Cierre es obligatoria.")
        Dim dt As DataTable = LineasMarcadas(data.DtDatos)
        For Each dr As DataRow In dt.Rows
            CalcularPrecios(dr, FechaHasta)
        Next
        BusinessHelper.UpdateTable(GetType(CierreInventarioDetalle).Name, dt)
        ComprobarCierres(dt)
    End Sub

    ''' <summary>The checked lines are valued by the new criterion: its price becomes their warehouse price.</summary>
    <Task()> Public Shared Sub NuevoCriterioValoracion(ByVal data As DatosNuevoCritVal, ByVal services As ServiceProvider)
        Dim dt As DataTable = LineasMarcadas(data.DtDatos)
        For Each dr As DataRow In dt.Rows
            dr("CriterioValoracion") = CInt(data.NuevoCriterio)
            AplicarCriterio(dr)
        Next
        BusinessHelper.UpdateTable(GetType(CierreInventarioDetalle).Name, dt)
        ComprobarCierres(dt)
    End Sub

    ''' <summary>The closing date (FechaHasta) of a fiscal year's closing period; Date.MinValue when it has none.</summary>
    Public Shared Function FechaCierrePeriodo(ByVal IDEjercicio As String, ByVal IDMesCierre As Integer) As Date
        Dim f As New Filter
        f.Add(New StringFilterItem("IDEjercicio", IDEjercicio))
        f.Add(New NumberFilterItem("IDMesCierre", IDMesCierre))
        Dim dt As DataTable = AdminData.GetData("tbMaestroCierre", f, "FechaHasta")
        If dt.Rows.Count = 0 OrElse IsDBNull(dt.Rows(0)("FechaHasta")) Then Return Date.MinValue
        Return CDate(dt.Rows(0)("FechaHasta"))
    End Function

    ''' <summary>
    ''' The stock of the line's article in its warehouse at the end of the date (the movements up to
    ''' it), its current stock, and its value at the warehouse price.
    ''' </summary>
    Public Shared Sub CalcularStock(ByVal dr As DataRow, ByVal Fecha As Date)
        Dim f As New Filter
        f.Add(New StringFilterItem("IDArticulo", dr("IDArticulo")))
        f.Add(New StringFilterItem("IDAlmacen", dr("IDAlmacen")))
        f.Add(New DateFilterItem("FechaDocumento", FilterOperator.LessThan, Fecha.Date.AddDays(1)))
        Dim Stock As Double
        For Each drMov As DataRow In AdminData.GetData("tbHistoricoMovimiento", f, "Cantidad").Rows
            Stock += Nz(drMov("Cantidad"), 0)
        Next
        dr("StockFisico") = Stock
        Dim dtAA As DataTable = New ArticuloAlmacen().SelOnPrimaryKey(dr("IDArticulo"), dr("IDAlmacen"))
        dr("StockActual") = If(dtAA.Rows.Count > 0, CDbl(Nz(dtAA.Rows(0)("StockFisico"), 0)), 0.0)
        dr("FechaCalculo") = Now
        dr("ValorA") = Stock * Nz(dr("PrecioAlmacenA"), 0)
    End Sub

    ''' <summary>
    ''' The line's prices at the date: the article's standard price; FIFO by date and by movement
    ''' (the newest entries up to the date that cover the stock); the average of the entries up to
    ''' the date (ProcesoStocks.ValoracionPrecioMedio); the last entry's price. Then the warehouse
    ''' price by the line's criterion.
    ''' </summary>
    Public Shared Sub CalcularPrecios(ByVal dr As DataRow, ByVal Fecha As Date)
        Dim dtArt As DataTable = New Articulo().SelOnPrimaryKey(dr("IDArticulo"))
        Dim Estandar As Double = If(dtArt.Rows.Count > 0, CDbl(Nz(dtArt.Rows(0)("PrecioEstandarA"), 0)), 0.0)

        Dim f As New Filter
        f.Add(New StringFilterItem("IDArticulo", dr("IDArticulo")))
        f.Add(New StringFilterItem("IDAlmacen", dr("IDAlmacen")))
        f.Add(New NumberFilterItem("Cantidad", FilterOperator.GreaterThan, 0))
        f.Add(New DateFilterItem("FechaDocumento", FilterOperator.LessThan, Fecha.Date.AddDays(1)))
        Dim Stock As Double = Nz(dr("StockFisico"), 0)
        Dim dtFecha As DataTable = AdminData.GetData("tbHistoricoMovimiento", f, "IDLineaMovimiento, FechaDocumento, Cantidad, PrecioA", "FechaDocumento DESC, IDLineaMovimiento DESC")
        Dim dtMvto As DataTable = AdminData.GetData("tbHistoricoMovimiento", f, "IDLineaMovimiento, FechaDocumento, Cantidad, PrecioA", "IDLineaMovimiento DESC")

        dr("PrecioEstandarA") = Estandar
        dr("PrecioFIFOFechaA") = PrecioFIFO(dtFecha, Stock, Estandar)
        dr("PrecioFIFOMvtoA") = PrecioFIFO(dtMvto, Stock, Estandar)
        Dim Medio As ValoracionPreciosInfo = ProcesoStocks.ValoracionPrecioMedio(New ProcesoStocks.DataValoracionPrecioMedio(dr("IDArticulo"), dr("IDAlmacen"), Fecha.Date.AddDays(1).AddTicks(-1), Date.MinValue), Nothing)
        dr("PrecioMedioA") = Medio.PrecioA
        dr("PrecioUltimoA") = If(dtFecha.Rows.Count > 0, CDbl(Nz(dtFecha.Rows(0)("PrecioA"), 0)), Estandar)
        dr("FechaCalculo") = Now
        AplicarCriterio(dr)
    End Sub

    ''' <summary>
    ''' First in, first out: what is left is the newest entries (in the table's order) until they
    ''' cover the stock, their prices weighted by the part of each left. No stock: the newest entry's
    ''' price; no entries: the standard price.
    ''' </summary>
    Private Shared Function PrecioFIFO(ByVal dtEntradas As DataTable, ByVal Stock As Double, ByVal Estandar As Double) As Double
        If dtEntradas.Rows.Count = 0 Then Return Estandar
        If Stock <= 0 Then Return Nz(dtEntradas.Rows(0)("PrecioA"), 0)
        Dim Resto As Double = Stock, Cantidad As Double, Importe As Double
        For Each dr As DataRow In dtEntradas.Rows
            Dim q As Double = Math.Min(Resto, CDbl(Nz(dr("Cantidad"), 0)))
            Cantidad += q
            Importe += q * Nz(dr("PrecioA"), 0)
            Resto -= q
            If Resto <= 0 Then Exit For
        Next
        Return Importe / Cantidad
    End Function

    ''' <summary>The line's warehouse price is the price of its criterion; its value, the stock at that price.</summary>
    Private Shared Sub AplicarCriterio(ByVal dr As DataRow)
        Dim Columna As String
        Select Case CInt(Nz(dr("CriterioValoracion"), CInt(enumtaValoracion.taPrecioEstandar)))
            Case enumtaValoracion.taPrecioFIFOFecha : Columna = "PrecioFIFOFechaA"
            Case enumtaValoracion.taPrecioFIFOMvto : Columna = "PrecioFIFOMvtoA"
            Case enumtaValoracion.taPrecioMedio : Columna = "PrecioMedioA"
            Case enumtaValoracion.taPrecioUltCompra : Columna = "PrecioUltimoA"
            Case Else : Columna = "PrecioEstandarA"
        End Select
        dr("PrecioAlmacenA") = Nz(dr(Columna), 0)
        dr("ValorA") = Nz(dr("StockFisico"), 0) * Nz(dr("PrecioAlmacenA"), 0)
    End Sub

    ''' <summary>The stored lines of the rows the screen checked (by IDDetalle).</summary>
    Private Shared Function LineasMarcadas(ByVal dtDatos As DataTable) As DataTable
        Dim ids As New List(Of Object)
        For Each dr As DataRow In dtDatos.Rows
            If dr.RowState <> DataRowState.Deleted AndAlso Length(dr("IDDetalle")) > 0 Then ids.Add(dr("IDDetalle"))
        Next
        Return New CierreInventarioDetalle().Filter(New InListFilterItem("IDDetalle", ids.ToArray, FilterType.Numeric))
    End Function

    ''' <summary>Checks again the proposal of each closing the lines belong to.</summary>
    Private Shared Sub ComprobarCierres(ByVal dt As DataTable)
        Dim Hechos As New List(Of String)
        For Each dr As DataRow In dt.Rows
            Dim Clave As String = dr("IDEjercicio") & "|" & dr("IDMesCierre")
            If Hechos.Contains(Clave) Then Continue For
            Hechos.Add(Clave)
            CierreInventario.ComprobarPropuesta(dr("IDEjercicio"), dr("IDMesCierre"))
        Next
    End Sub

End Class
