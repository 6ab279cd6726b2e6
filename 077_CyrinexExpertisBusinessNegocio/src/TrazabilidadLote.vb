' Traces a lot of an article through stock movements: backward through purchase documents to the
' lots it came from, forward through opening documents to the lots it went into, then reads the
' stock still held for every article, warehouse, lot and location reached. GetTrazabilidadLote
' runs these steps in order on one shared TrazabilidadDatos object, because the forward search
' starts from the grouped origin rows and the stock query reads both result tables. The recursive
' searches rewrite IdArticulo, Lote and IdArticuloAnterior on that object before each nested call
' and restore them afterwards.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses


''' <summary>
''' The class holds no fields; all state between steps lives in the TrazabilidadDatos passed to each
''' shared task.
''' </summary>
Public Class TrazabilidadLote

#Region "Obtener Movimientos Trazabilidad"

    <Task()> _
    Public Shared Function ObtenerMovimientosTrazabilidad(ByVal f As Filter, ByVal services As ServiceProvider) As DataTable
        ' Newest document first, ties broken by OrdenInventario and then by line id;
        ' EliminarDuplicados later keeps the first row it meets for each IDLineaMovimiento.
        Dim OrderBy As String = "FechaDocumento DESC, OrdenInventario DESC, IDLineaMovimiento DESC"

        Dim dt As DataTable = AdminData.GetData("vNegTrazabilidadLote", f, , OrderBy)
        ' Both added columns start empty; GetOrigenRcs and GetDestinoRcs fill them per row, and
        ' AgruparRegistrosTrazabilidad uses them as grouping keys.
        dt.Columns.Add("IDArticuloInicial", GetType(System.String))
        dt.Columns.Add("IDArticuloAnterior", GetType(System.String))

        Return dt
    End Function

#End Region

#Region "Agrupar registros Trazabilidad"
    <Task()> _
    Public Shared Sub EliminarDuplicados(ByVal data As DataTable, ByVal services As ServiceProvider)
        'Eliminamos los detalles duplicados.Hay que sacar la cantidad por cada linea de movimiento.
        Dim listBorrar As New ArrayList
        ' Rows are only collected here and removed in the second loop, since removing from
        ' data.Rows while enumerating it throws; ArrayList.Contains compares boxed ids by value,
        ' and the check scans the list for every row.
        Dim listAnadidos As New ArrayList
        Dim r As DataRow

        For Each r In data.Rows
            ' Example: lines with ids 7, 9, 7 in that order keep the first 7 and the 9, and the
            ' second 7 is removed.
            If listAnadidos.Contains(r("IDLineaMovimiento")) Then
                listBorrar.Add(r)
            Else
                listAnadidos.Add(r("IDLineaMovimiento"))
            End If
        Next

        For Each r In listBorrar
            data.Rows.Remove(r)
        Next
    End Sub

    <Task()> _
    Public Shared Sub AgruparRegistrosTrazabilidad(ByVal data As DataTable, ByVal services As ServiceProvider)
        ' Every descriptive column is part of the key, so only rows equal in all of them merge;
        ' DBNull equals DBNull, so empty keys group together. Example: two lines of document 120,
        ' lot L1, same location, with Cantidad 4 and 6 become one row with Cantidad 10.
        Dim query = _
            From s In data _
            Group s By IDArticulo = s("IDArticulo"), IDArticuloInicial = s("IDArticuloInicial"), IDArticuloAnterior = s("IDArticuloAnterior"), DescArticulo = s("DescArticulo"), FechaMovimiento = s("FechaMovimiento"), CodTipoMovimiento = s("CodTipoMovimiento"), IDTipoMovimiento = s("IDTipoMovimiento"), IDAlmacen = s("IDAlmacen"), _
                Lote = s("Lote"), Ubicacion = s("Ubicacion"), IDDocumento = s("IDDocumento"), Documento = s("Documento"), FechaDocumento = s("FechaDocumento"), IDClienteProveedor = s("IDClienteProveedor"), RazonSocial = s("RazonSocial"), Color = s("Color") _
            Into Cantidad = Sum(CType(s("Cantidad"), Double)), Cantidad2 = Sum(CType(Nz(s("Cantidad2"), 0), Double))

        ' The rebuilt schema keeps only the key columns and the two sums, so per-line columns such
        ' as IDLineaMovimiento and OrdenInventario do not survive grouping.
        Dim dt As New DataTable
        dt.Columns.Add("IDArticulo", GetType(System.String))
        dt.Columns.Add("IDArticuloInicial", GetType(System.String))
        dt.Columns.Add("IDArticuloAnterior", GetType(System.String))
        dt.Columns.Add("DescArticulo", GetType(System.String))
        dt.Columns.Add("FechaMovimiento", GetType(System.DateTime))
        dt.Columns.Add("CodTipoMovimiento", GetType(System.String))
        dt.Columns.Add("IDTipoMovimiento", GetType(System.Int32))
        dt.Columns.Add("IDAlmacen", GetType(System.String))
        dt.Columns.Add("Lote", GetType(System.String))
        dt.Columns.Add("Ubicacion", GetType(System.String))
        dt.Columns.Add("IDDocumento", GetType(System.Int32))
        dt.Columns.Add("Documento", GetType(System.String))
        dt.Columns.Add("FechaDocumento", GetType(System.DateTime))
        dt.Columns.Add("Cantidad", GetType(System.Double))
        dt.Columns.Add("Cantidad2", GetType(System.Double))
        dt.Columns.Add("IDClienteProveedor", GetType(System.String))
        dt.Columns.Add("RazonSocial", GetType(System.String))
        dt.Columns.Add("Color", GetType(System.Int32))

        ' e is typed Object, so its members are read by late binding under Option Strict Off; the
        ' argument order must match the column order added above.
        For Each e As Object In query
            dt.Rows.Add(e.IDArticulo, e.IDArticuloInicial, e.IDArticuloAnterior, e.DescArticulo, _
                e.FechaMovimiento, e.CodTipoMovimiento, e.IDTipoMovimiento, e.IDAlmacen, _
                e.Lote, e.Ubicacion, e.IDDocumento, e.Documento, e.FechaDocumento, e.Cantidad, e.Cantidad2, _
                e.IDClienteProveedor, e.RazonSocial, e.Color)
        Next
        ' The grouped rows are copied back into the same table so that the reference already
        ' stored on TrazabilidadDatos stays valid.
        data.Rows.Clear()
        For Each rg As DataRow In dt.Rows
            data.ImportRow(rg)
        Next
    End Sub

#End Region

#Region "Obtener Lote Trazabilidad"

    <Task()> Public Shared Function GetTrazabilidadLote(ByVal data As TrazabilidadDatos, ByVal services As ServiceProvider) As TrazabilidadResultado
        ' The origin step must come first: the destination step iterates TrazabilidadOrigen, and
        ' GetStock reads both tables.
        ProcessServer.ExecuteTask(Of TrazabilidadDatos)(AddressOf GetMovimientosOrigen, data, services)

        ProcessServer.ExecuteTask(Of TrazabilidadDatos)(AddressOf GetMovimientosDestino, data, services)

        ProcessServer.ExecuteTask(Of TrazabilidadDatos)(AddressOf GetStock, data, services)

        Return data.DatosTrazabilidad
    End Function

    <Task()> Public Shared Sub GetMovimientosOrigen(ByVal data As TrazabilidadDatos, ByVal services As ServiceProvider)

        ' Uses the IdArticulo and Lote already set on data by the caller as the starting lot.
        ProcessServer.ExecuteTask(Of TrazabilidadDatos)(AddressOf GetOrigenRcs, data, services)

        ' Deduplication must precede grouping, because GetOrigenRcs can import the same movement
        ' row several times and grouping would otherwise add its quantity more than once.
        ProcessServer.ExecuteTask(Of DataTable)(AddressOf EliminarDuplicados, data.TrazabilidadOrigen, services)

        ProcessServer.ExecuteTask(Of DataTable)(AddressOf AgruparRegistrosTrazabilidad, data.TrazabilidadOrigen, services)
    End Sub

    <Task()> Public Shared Sub GetMovimientosDestino(ByVal data As TrazabilidadDatos, ByVal services As ServiceProvider)

        Dim r As DataRow
        ' Each grouped origin row becomes a fresh starting point, with the initial article reset
        ' to that row; results accumulate in TrazabilidadDestino across iterations.
        For Each r In data.TrazabilidadOrigen.Rows
            data.IdArticulo = CType(r("IDArticulo"), String)
            data.IdArticuloInicial = CType(r("IDArticulo"), String)
            data.Lote = CType(r("Lote"), String)

            ProcessServer.ExecuteTask(Of TrazabilidadDatos)(AddressOf GetDestinoRcs, data, services)
        Next

        ' With no origin rows GetDestinoRcs never runs, so an empty table with the origin schema
        ' is created for GetStock and the steps below.
        If data.TrazabilidadDestino Is Nothing Then data.TrazabilidadDestino = data.TrazabilidadOrigen.Clone()

        ProcessServer.ExecuteTask(Of DataTable)(AddressOf EliminarDuplicados, data.TrazabilidadDestino, services)

        ProcessServer.ExecuteTask(Of DataTable)(AddressOf AgruparRegistrosTrazabilidad, data.TrazabilidadDestino, services)

    End Sub

    <Task()> Public Shared Sub GetStock(ByVal data As TrazabilidadDatos, ByVal services As ServiceProvider)
        ' The filter is an OR of one AND group per row. Example: two rows give (article A,
        ' warehouse W1, lot L, location U1) OR (article A, warehouse W2, lot L, location U2); a
        ' key present in both tables adds the same group twice.
        Dim f As New Filter(FilterUnionOperator.Or)
        Dim fi As Filter, r As DataRow
        If data.TrazabilidadOrigen.Rows.Count <> 0 Then
            For Each r In data.TrazabilidadOrigen.Rows
                fi = New Filter
                fi.Add(New StringFilterItem("IDArticulo", r("IDArticulo")))
                fi.Add(New StringFilterItem("IDAlmacen", r("IDAlmacen")))
                fi.Add(New StringFilterItem("Lote", r("Lote")))
                fi.Add(New StringFilterItem("Ubicacion", r("Ubicacion")))
                f.Add(fi)
            Next
        End If

        If data.TrazabilidadDestino.Rows.Count <> 0 Then
            For Each r In data.TrazabilidadDestino.Rows
                fi = New Filter
                fi.Add(New StringFilterItem("IDArticulo", r("IDArticulo")))
                fi.Add(New StringFilterItem("IDAlmacen", r("IDAlmacen")))
                fi.Add(New StringFilterItem("Lote", r("Lote")))
                fi.Add(New StringFilterItem("Ubicacion", r("Ubicacion")))
                f.Add(fi)
            Next
        End If

        ' When neither table has rows, a NoRowsFilterItem is added instead of querying with an
        ' empty filter.
        If f.Count = 0 Then f.Add(New NoRowsFilterItem)

        data.TrazabilidadStock = AdminData.GetData("vNegTrazabilidadStock", f)
    End Sub

#End Region

#Region "Obtener Rcs Rastros"

    <Task()> Public Shared Sub GetOrigenRcs(ByVal data As TrazabilidadDatos, ByVal services As ServiceProvider)
        ' The filter selects movements of the current article and lot with a negative quantity.
        Dim fMovimientosOrigen As Filter = ProcessServer.ExecuteTask(Of TrazabilidadDatos, Filter)(AddressOf CrearFiltroMovimientosOrigen, data, services)
        Dim dtOrigen As DataTable = ProcessServer.ExecuteTask(Of Filter, DataTable)(AddressOf ObtenerMovimientosTrazabilidad, fMovimientosOrigen, services)

        ' Only the first call creates the result table (Clone copies the schema, not the rows);
        ' nested calls append to it.
        If data.TrazabilidadOrigen Is Nothing Then
            data.TrazabilidadOrigen = dtOrigen.Clone()
        End If

        If dtOrigen.Rows.Count <> 0 Then
            Dim r As DataRow
            For Each r In dtOrigen.Rows
                ' Rows are stamped before any nested call changes IdArticulo or IdArticuloAnterior
                ' on data.
                r("IDArticuloInicial") = data.IdArticuloInicial
                r("IDArticuloAnterior") = data.IdArticuloAnterior

                ' Only purchase rows with a document are followed into their document; every other
                ' row is imported directly below.
                If r("IDTipoMovimiento") = enumTipoMovimiento.Compra AndAlso Length(r("IDDocumento")) <> 0 Then
                    Dim dt As DataTable

                    ' Loads every movement of the same document with a type code up to 11.
                    Dim ff As Filter = ProcessServer.ExecuteTask(Of Integer, Filter)(AddressOf CrearFiltroDocumento, CType(r("IDDocumento"), Integer), services)

                    dt = ProcessServer.ExecuteTask(Of Filter, DataTable)(AddressOf ObtenerMovimientosTrazabilidad, ff, services)
                    Dim r2 As DataRow
                    For Each r2 In dt.Rows
                        'Si es una compra o una abertura. Solo se busca hacia atras si la columna IDtipoMovimiento es una compra(3) o una abertura(4) Si no se añade a la tabla de origen.
                        'Si es una compra o una abertura y la cantidad es positiva debe estar ya en la tabla de Origen. Si no tiene cantidad se busca hacia atras.

                        If (r2("IDTipoMovimiento") = enumTipoMovimiento.Compra OrElse r2("IDTipoMovimiento") = enumTipoMovimiento.Apertura) AndAlso Length(r2("IDDocumento")) <> 0 Then
                            ' Imports the outer row r, not r2, and does so once for each positive
                            ' document line, so repeats are left for EliminarDuplicados to remove.
                            If r2("Cantidad") > 0 OrElse Nz(r2("Cantidad2"), 0) > 0 Then
                                data.TrazabilidadOrigen.ImportRow(r)
                            ElseIf Length(r2("Lote")) <> 0 Then
                                ' The current article becomes the previous one and the search
                                ' steps to r2's article and lot, recursing with the same table and
                                ' state.
                                data.IdArticuloAnterior = data.IdArticulo
                                data.IdArticulo = CType(r2("IDArticulo"), String)
                                data.Lote = CType(r2("Lote"), String)

                                ProcessServer.ExecuteTask(Of TrazabilidadDatos)(AddressOf GetOrigenRcs, data, services)

                                ' Restores article and lot from r after the nested call;
                                ' IdArticuloAnterior is set to the restored article, not to the
                                ' value held before the call.
                                data.IdArticulo = CType(r("IDArticulo"), String)
                                data.Lote = CType(r("Lote"), String)
                                data.IdArticuloAnterior = data.IdArticulo
                            End If
                        End If
                    Next
                Else
                    data.TrazabilidadOrigen.ImportRow(r)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Conditions are ANDed, with the quantity pair ORed. Example: article A, lot L1, type 2,
    ''' Cantidad -5 matches; the same row with Cantidad 5 and Cantidad2 null does not.
    ''' </summary>
    <Task()> Public Shared Function CrearFiltroMovimientosOrigen(ByVal data As TrazabilidadDatos, ByVal services As ServiceProvider) As Filter
        Dim f As New Filter
        f.Add(New StringFilterItem("IDArticulo", data.IdArticulo))
        f.Add(New StringFilterItem("Lote", data.Lote))
        f.Add(New NumberFilterItem("IDTipoMovimiento", FilterOperator.LessThanOrEqual, 11))
        Dim ff As New Filter(FilterUnionOperator.Or)
        ff.Add(New NumberFilterItem("Cantidad", FilterOperator.LessThan, 0))
        ff.Add(New NumberFilterItem("Cantidad2", FilterOperator.LessThan, 0))
        f.Add(ff)

        Return f
    End Function

#End Region

#Region "Obtener Rcs Rastreos"

    ''' <summary>
    ''' Mirrors GetOrigenRcs forward: it starts from positive movements of the lot and follows
    ''' opening documents instead of purchases.
    ''' </summary>
    <Task()> Public Shared Sub GetDestinoRcs(ByVal data As TrazabilidadDatos, ByVal services As ServiceProvider)
        Dim fMovimientosDestino As Filter = ProcessServer.ExecuteTask(Of TrazabilidadDatos, Filter)(AddressOf CrearFiltroMovimientosDestino, data, services)
        Dim dtDestino As DataTable = ProcessServer.ExecuteTask(Of Filter, DataTable)(AddressOf ObtenerMovimientosTrazabilidad, fMovimientosDestino, services)

        If data.TrazabilidadDestino Is Nothing Then
            ' Only the first call creates the destination table; later calls, including those from
            ' each origin row, append to it.
            data.TrazabilidadDestino = dtDestino.Clone()
        End If

        If dtDestino.Rows.Count <> 0 Then
            Dim r As DataRow
            For Each r In dtDestino.Rows
                r("IDArticuloInicial") = data.IdArticuloInicial
                r("IDArticuloAnterior") = data.IdArticuloAnterior

                ' Rows of other types go to the direct import in the Else branch.
                If r("IDTipoMovimiento") = enumTipoMovimiento.Apertura AndAlso Length(r("IDDocumento")) <> 0 Then
                    Dim dt As DataTable
                    Dim ff As Filter = ProcessServer.ExecuteTask(Of Integer, Filter)(AddressOf CrearFiltroDocumento, CType(r("IDDocumento"), Integer), services)
                    ' Appends an OR of negative quantities to the document filter, so only that
                    ' document's negative lines are read.
                    Dim f As New Filter(FilterUnionOperator.Or)
                    f.Add(New NumberFilterItem("Cantidad", FilterOperator.LessThan, 0))
                    f.Add(New NumberFilterItem("Cantidad2", FilterOperator.LessThan, 0))
                    ff.Add(f)
                    dt = ProcessServer.ExecuteTask(Of Filter, DataTable)(AddressOf ObtenerMovimientosTrazabilidad, ff, services)
                    Dim r2 As DataRow
                    For Each r2 In dt.Rows
                        If (r2("IDTipoMovimiento") = enumTipoMovimiento.Compra OrElse r2("IDTipoMovimiento") = enumTipoMovimiento.Apertura) AndAlso Length(r2("IDDocumento")) <> 0 Then
                            If r2("Cantidad") < 0 OrElse Nz(r2("Cantidad2"), 0) < 0 Then
                                ' Here the document line r2 is imported, not the outer row r.
                                data.TrazabilidadDestino.ImportRow(r2)
                            End If

                            ' Any document line with a lot is traced further, whether or not it
                            ' was imported above.
                            If Length(r2("Lote")) <> 0 Then
                                data.IdArticuloAnterior = data.IdArticulo
                                data.IdArticulo = CType(r2("IDArticulo"), String)
                                data.Lote = CType(r2("Lote"), String)

                                ProcessServer.ExecuteTask(Of TrazabilidadDatos)(AddressOf GetDestinoRcs, data, services)

                                data.IdArticulo = CType(r("IDArticulo"), String)
                                data.Lote = CType(r("Lote"), String)
                                data.IdArticuloAnterior = data.IdArticulo
                            End If
                        End If
                    Next
                Else
                    ' The query returned only rows with Cantidad or Cantidad2 above zero, so this
                    ' imports a row only when the other quantity is negative, for example Cantidad
                    ' 5 and Cantidad2 -2.
                    If r("Cantidad") < 0 OrElse Nz(r("Cantidad2"), 0) < 0 Then
                        data.TrazabilidadDestino.ImportRow(r)
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same as the origin filter except that a positive Cantidad or Cantidad2 is required.
    ''' </summary>
    <Task()> Public Shared Function CrearFiltroMovimientosDestino(ByVal data As TrazabilidadDatos, ByVal services As ServiceProvider) As Filter
        Dim f As New Filter
        f.Add(New StringFilterItem("IDArticulo", data.IdArticulo))
        f.Add(New StringFilterItem("Lote", data.Lote))
        f.Add(New NumberFilterItem("IDTipoMovimiento", FilterOperator.LessThanOrEqual, 11))
        Dim ff As New Filter(FilterUnionOperator.Or)
        ff.Add(New NumberFilterItem("Cantidad", FilterOperator.GreaterThan, 0))
        ff.Add(New NumberFilterItem("Cantidad2", FilterOperator.GreaterThan, 0))
        f.Add(ff)

        Return f
    End Function

    ''' <summary>
    ''' Returns a filter on the document and type codes up to 11; GetDestinoRcs adds conditions to
    ''' the returned filter before using it.
    ''' </summary>
    <Task()> Public Shared Function CrearFiltroDocumento(ByVal idDocumento As Integer, ByVal services As ServiceProvider) As Filter
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDDocumento", idDocumento))
        f.Add(New NumberFilterItem("IDTipoMovimiento", FilterOperator.LessThanOrEqual, 11))

        Return f
    End Function

#End Region

End Class
