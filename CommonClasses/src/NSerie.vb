''' <summary>
''' The breakdown of a line's quantity over serial numbers of an article. DataTable holds the serials
''' (tbArticuloNSerie: IDArticulo, NSerie, IDAlmacen, Ubicacion, IDEstadoActivo, IDOperario,
''' Disponible, Baja) with a Seleccion column: the serials picked, or typed, for the movement.
''' </summary>
Public Class NSerie
    Inherits DesgloseBase

    Friend Const cnTablaSeries As String = "tbArticuloNSerie"

    ''' <summary>
    ''' Reads the serials of the article that meet the filter, only those of the warehouse when
    ''' porAlmacen is True; none is picked yet.
    ''' </summary>
    Public Sub New(ByVal IDArticulo As String, ByVal IDAlmacen As String, ByVal filtro As Filter, ByVal porAlmacen As Boolean)
        MyBase.New(IDArticulo, IDAlmacen)
        Dim f As New Filter
        f.Add(New StringFilterItem("IDArticulo", Me.IDArticulo))
        If porAlmacen Then f.Add(New StringFilterItem("IDAlmacen", Me.IDAlmacen))
        If filtro IsNot Nothing AndAlso filtro.Count > 0 Then f.Add(filtro)
        Dim motor As New DataEngine
        Me.DataTable = PrepararTabla(motor.Filter(cnTablaSeries, f, Nothing, "NSerie"))
    End Sub

    ''' <summary>A breakdown with no serial yet, for serials to be typed (entries).</summary>
    Friend Sub New(ByVal IDArticulo As String, ByVal IDAlmacen As String)
        MyBase.New(IDArticulo, IDAlmacen)
        Dim motor As New DataEngine
        Me.DataTable = PrepararTabla(motor.Filter(cnTablaSeries, New NoRowsFilterItem()))
    End Sub

    Private Shared Function PrepararTabla(ByVal dt As DataTable) As DataTable
        AsegurarColumna(dt, "Seleccion", GetType(Boolean))
        dt.AcceptChanges()
        Return dt
    End Function

    ''' <summary>One movement of one unit per serial picked (of minus one when the line's quantity is negative).</summary>
    Public Overrides ReadOnly Property StockData() As Business.Negocio.StockData()
        Get
            If Me.DataTable Is Nothing Then Return Nothing
            Dim lista As New List(Of Business.Negocio.StockData)
            For Each fila As DataRow In Me.DataTable.Rows
                If fila.RowState = DataRowState.Deleted OrElse Not EsSeleccionada(fila) Then Continue For
                Dim sd As Business.Negocio.StockData = NuevoStockData(fila)
                sd.NSerie = fila("NSerie") & String.Empty
                sd.EstadoNSerie = fila("IDEstadoActivo") & String.Empty
                sd.Operario = fila("IDOperario") & String.Empty
                sd.Cantidad = If(Me.Cantidad < 0, -1, 1)
                lista.Add(sd)
            Next
            Return lista.ToArray()
        End Get
    End Property

    ''' <summary>The serials picked.</summary>
    Protected Friend Overrides Function TablaDesglose() As DataTable
        If Me.DataTable Is Nothing Then Return Nothing
        Dim tabla As DataTable = Me.DataTable.Clone()
        For Each fila As DataRow In Me.DataTable.Rows
            If fila.RowState <> DataRowState.Deleted AndAlso EsSeleccionada(fila) Then tabla.ImportRow(fila)
        Next
        Return tabla
    End Function

    Friend Shared Function EsSeleccionada(ByVal fila As DataRow) As Boolean
        Return Not IsDBNull(fila("Seleccion")) AndAlso CBool(fila("Seleccion"))
    End Function

End Class
