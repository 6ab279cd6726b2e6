''' <summary>
''' The breakdown of a line's quantity over the lots of an article in a warehouse. DataTable holds one
''' row per lot and location in stock (tbArticuloAlmacenLote: IDArticulo, IDAlmacen, Lote, Ubicacion,
''' StockFisico, StockFisico2, FechaCaducidad and, for seals, SeriePrecinta, NPrecintaDesde and
''' NPrecintaHasta) plus the quantity taken from each (Cantidad, Cantidad2).
''' </summary>
Public Class Lote
    Inherits DesgloseBase

    Friend Const cnTablaLotes As String = "tbArticuloAlmacenLote"

    ''' <summary>Reads the lots of the article in the warehouse, every quantity at 0.</summary>
    Public Sub New(ByVal IDArticulo As String, ByVal IDAlmacen As String)
        MyBase.New(IDArticulo, IDAlmacen)
        Dim f As New Filter
        f.Add(New StringFilterItem("IDArticulo", Me.IDArticulo))
        f.Add(New StringFilterItem("IDAlmacen", Me.IDAlmacen))
        Dim motor As New DataEngine
        Dim dt As DataTable = motor.Filter(cnTablaLotes, f, Nothing, "FechaCaducidad, Lote, Ubicacion")
        AsegurarColumna(dt, "Cantidad", GetType(Double))
        AsegurarColumna(dt, "Cantidad2", GetType(Double))
        dt.AcceptChanges()
        Me.DataTable = dt
    End Sub

    ''' <summary>A breakdown over rows already read (the rows a dialog is editing).</summary>
    Friend Sub New(ByVal IDArticulo As String, ByVal IDAlmacen As String, ByVal tabla As DataTable)
        MyBase.New(IDArticulo, IDAlmacen)
        Me.DataTable = tabla
    End Sub

    ''' <summary>
    ''' Spreads Cantidad (and Cantidad2 in proportion) over the lots. A movement that takes stock out
    ''' (see [Shared].EsSalida) takes it from the lots in order (first to expire first) up to the stock
    ''' of each; what the stock does not cover stays unassigned. Any other movement, or a negative
    ''' quantity, puts the whole quantity on the first lot.
    ''' </summary>
    Public Sub RepartirCantidades(ByVal claseMovimiento As [Shared].ClaseMovimiento)
        If Me.DataTable Is Nothing Then Return
        Dim filas As New List(Of DataRow)
        For Each fila As DataRow In Me.DataTable.Rows
            If fila.RowState <> DataRowState.Deleted Then
                fila("Cantidad") = 0
                If Me.DataTable.Columns.Contains("Cantidad2") Then fila("Cantidad2") = 0
                filas.Add(fila)
            End If
        Next
        If filas.Count = 0 OrElse Me.Cantidad = 0 Then Return

        If [Shared].EsSalida(claseMovimiento) AndAlso Me.Cantidad > 0 Then
            If Me.DataTable.Columns.Contains("FechaCaducidad") Then
                ' First to expire first; lots without an expiry date go last.
                Dim conFecha As New List(Of DataRow)
                Dim sinFecha As New List(Of DataRow)
                For Each fila As DataRow In filas
                    If IsDBNull(fila("FechaCaducidad")) Then sinFecha.Add(fila) Else conFecha.Add(fila)
                Next
                conFecha.Sort(Function(a As DataRow, b As DataRow) CDate(a("FechaCaducidad")).CompareTo(CDate(b("FechaCaducidad"))))
                filas = conFecha
                filas.AddRange(sinFecha)
            End If
            Dim pendiente As Double = Me.Cantidad
            For Each fila As DataRow In filas
                If pendiente <= 0 Then Exit For
                Dim stock As Double = ValorDoble(fila("StockFisico"))
                If stock > 0 Then
                    Dim toma As Double = Math.Min(stock, pendiente)
                    AsignarCantidad(fila, toma)
                    pendiente -= toma
                End If
            Next
        Else
            AsignarCantidad(filas(0), Me.Cantidad)
        End If
    End Sub

    ''' <summary>
    ''' Proposes as quantity of every lot its whole stock (StockFisico, StockFisico2); Cantidad becomes
    ''' their sum.
    ''' </summary>
    Public Sub ProponerCantidades()
        If Me.DataTable Is Nothing Then Return
        Dim total As Double
        Dim total2 As Double
        Dim conSegunda As Boolean = Me.DataTable.Columns.Contains("StockFisico2")
        For Each fila As DataRow In Me.DataTable.Rows
            If fila.RowState <> DataRowState.Deleted Then
                fila("Cantidad") = ValorDoble(fila("StockFisico"))
                total += ValorDoble(fila("StockFisico"))
                If conSegunda Then
                    fila("Cantidad2") = ValorDoble(fila("StockFisico2"))
                    total2 += ValorDoble(fila("StockFisico2"))
                End If
            End If
        Next
        Me.Cantidad = total
        If conSegunda Then Me.Cantidad2 = total2
    End Sub

    ''' <summary>One movement per lot row (also those left at 0), with its lot, location, quantities and seals used.</summary>
    Public Overrides ReadOnly Property StockData() As Business.Negocio.StockData()
        Get
            If Me.DataTable Is Nothing Then Return Nothing
            Dim lista As New List(Of Business.Negocio.StockData)
            Dim tabla As DataTable = Me.DataTable
            For Each fila As DataRow In tabla.Rows
                If fila.RowState = DataRowState.Deleted Then Continue For
                Dim sd As Business.Negocio.StockData = NuevoStockData(fila)
                sd.Lote = fila("Lote") & String.Empty
                sd.Cantidad = ValorDoble(fila("Cantidad"))
                If tabla.Columns.Contains("Cantidad2") Then sd.Cantidad2 = ValorDoble(fila("Cantidad2"))
                If tabla.Columns.Contains("SeriePrecinta") Then sd.PrecintaNSerie = fila("SeriePrecinta") & String.Empty
                If tabla.Columns.Contains("NDesde") Then sd.PrecintaUtilizadaDesde = ValorDoble(fila("NDesde"))
                If tabla.Columns.Contains("NHasta") Then sd.PrecintaUtilizadaHasta = ValorDoble(fila("NHasta"))
                lista.Add(sd)
            Next
            Return lista.ToArray()
        End Get
    End Property

    ''' <summary>The lot rows that take a quantity (Cantidad other than 0).</summary>
    Protected Friend Overrides Function TablaDesglose() As DataTable
        If Me.DataTable Is Nothing Then Return Nothing
        Dim tabla As DataTable = Me.DataTable.Clone()
        For Each fila As DataRow In Me.DataTable.Rows
            If fila.RowState <> DataRowState.Deleted AndAlso ValorDoble(fila("Cantidad")) <> 0 Then tabla.ImportRow(fila)
        Next
        Return tabla
    End Function

    Private Sub AsignarCantidad(ByVal fila As DataRow, ByVal cantidad As Double)
        fila("Cantidad") = cantidad
        If Me.TieneCantidad2 AndAlso Me.Cantidad <> 0 AndAlso fila.Table.Columns.Contains("Cantidad2") Then
            fila("Cantidad2") = Me.ValorCantidad2 * cantidad / Me.Cantidad
        End If
    End Sub

End Class
