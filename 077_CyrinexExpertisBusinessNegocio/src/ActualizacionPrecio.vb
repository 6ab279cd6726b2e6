' Builds and returns, without running it, a SQL query over the stock valuation view. For each
' article and warehouse, it keeps only the view row whose movement line matches the one a schema
' function picks for the calculation date. The schema name is fetched first through another task
' and prefixes each function call. A valuation-unit conversion and a caller filter are optional
' additions.
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine


Public Class ActualizacionPrecio

    <TaskAttribute()> _
    Public Shared Function CalculoStockAValorar(ByVal data As ProcesoStocks.DataCalculoValoracionEnFechaAlmacen, ByVal services As ServiceProvider) As String
        Dim Esquema As String = ProcessServer.ExecuteTask(Of Object, String)(AddressOf Comunes.GetEsquemaBD, Nothing, services)
        Dim sql As String = "SELECT v.*"

        ' Both extra columns are added only when a valuation unit is given;
        ' StockAFechaUdValoracion is Acumulado times the factor, for example 10 times 2 gives 20.
        If (Length(data.IDUDValoracion) > 0) Then
            sql = sql & ", " & Esquema & ".fFactorArticuloAB(v.IDArticulo, v.IDUdInterna, " & Quoted(data.IDUDValoracion & String.Empty) & ", 0) AS FactorUdValoracion, v.Acumulado * " & Esquema & ".fFactorArticuloAB(v.IDArticulo, v.IDUdInterna, " & Quoted(data.IDUDValoracion & String.Empty) & ", 0) AS StockAFechaUdValoracion"
        End If

        sql = sql & " FROM vFrmCIValoracionAlmacenFecha v " _
        & "INNER JOIN (SELECT MIDArticulo, MIDAlmacen, MIDLineaMovimiento " _
        & "FROM " _
             & "(SELECT   tbMaestroArticuloAlmacen.IDArticulo AS MIDArticulo, tbMaestroArticuloAlmacen.IDAlmacen AS MIDAlmacen," & Esquema & ".fMovimientoAValorar(" & "'" & Format(data.FechaCalculo, "yyyyMMdd") & "'" & ", IDArticulo, IDAlmacen) AS MIDLineaMovimiento  " _
                & " FROM            tbMaestroArticuloAlmacen) " _
             & "AS vAuxMovimiento " _
        & "WHERE MIDLineaMovimiento <> 0) " _
        & "AS MovimientoArticuloAlmacen ON " _
        & " v.IDLineaMovimiento = MovimientoArticuloAlmacen.MIDLineaMovimiento " _
        & " AND v.IDArticulo = MovimientoArticuloAlmacen.MIDArticulo " _
        & " AND v.IDAlmacen = MovimientoArticuloAlmacen.MIDAlmacen " _
        & " WHERE v.IDLineaMovimiento IS NOT NULL"

        ' The filter is appended with AND only when it exists and has items.
        If Not IsNothing(data.Filtro) AndAlso data.Filtro.Count > 0 Then
            sql += " AND " & data.Filtro.Compose(New AdoFilterComposer)
        End If

        Return sql
    End Function

End Class
