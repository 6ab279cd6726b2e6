''' <summary>
''' The breakdown (desglose) of the quantity of a document line over the lots (Lote) or serial
''' numbers (NSerie) of an article in a warehouse. It carries what the stock movement of the line
''' needs (quantity, document, date, movement type) and the rows the user splits the quantity over;
''' StockData turns those rows into the movements handed to the stock processes.
''' </summary>
Public MustInherit Class DesgloseBase

    Private mIDArticulo As String = String.Empty
    Private mIDAlmacen As String = String.Empty
    Private mCantidad As Double
    Private mCantidad2 As Object
    Private mDocumento As String = String.Empty
    Private mIDDocumento As Integer
    Private mFechaDocumento As Date = Date.Today
    Private mTipoMovimiento As Business.BusinessEnum.enumTipoMovimiento
    Private mDataTable As System.Data.DataTable

    Protected Sub New(ByVal IDArticulo As String, ByVal IDAlmacen As String)
        mIDArticulo = IDArticulo & String.Empty
        mIDAlmacen = IDAlmacen & String.Empty
    End Sub

    Public ReadOnly Property IDArticulo() As String
        Get
            Return mIDArticulo
        End Get
    End Property

    Public ReadOnly Property IDAlmacen() As String
        Get
            Return mIDAlmacen
        End Get
    End Property

    ''' <summary>The quantity of the line to break down.</summary>
    Public Property Cantidad() As Double
        Get
            Return mCantidad
        End Get
        Set(ByVal value As Double)
            mCantidad = value
        End Set
    End Property

    ''' <summary>
    ''' The quantity in the second unit (a number), Nothing when the line has no second unit (Nothing
    ''' or DBNull given).
    ''' </summary>
    Public Property Cantidad2() As Object
        Get
            Return mCantidad2
        End Get
        Set(ByVal value As Object)
            If value Is Nothing OrElse IsDBNull(value) Then
                mCantidad2 = Nothing
            Else
                mCantidad2 = CDbl(value)
            End If
        End Set
    End Property

    Friend ReadOnly Property TieneCantidad2() As Boolean
        Get
            Return mCantidad2 IsNot Nothing
        End Get
    End Property

    Friend ReadOnly Property ValorCantidad2() As Double
        Get
            If mCantidad2 Is Nothing Then Return 0
            Return CDbl(mCantidad2)
        End Get
    End Property

    ''' <summary>Number of the document the line belongs to.</summary>
    Public Property Documento() As String
        Get
            Return mDocumento
        End Get
        Set(ByVal value As String)
            mDocumento = value & String.Empty
        End Set
    End Property

    Public Property IDDocumento() As Integer
        Get
            Return mIDDocumento
        End Get
        Set(ByVal value As Integer)
            mIDDocumento = value
        End Set
    End Property

    ''' <summary>Date of the movement; today unless the caller sets it.</summary>
    Public Property FechaDocumento() As Date
        Get
            Return mFechaDocumento
        End Get
        Set(ByVal value As Date)
            mFechaDocumento = value
        End Set
    End Property

    Public Property TipoMovimiento() As Business.BusinessEnum.enumTipoMovimiento
        Get
            Return mTipoMovimiento
        End Get
        Set(ByVal value As Business.BusinessEnum.enumTipoMovimiento)
            mTipoMovimiento = value
        End Set
    End Property

    ''' <summary>The rows the quantity is split over (one per lot and location, or per serial).</summary>
    Public Property DataTable() As System.Data.DataTable
        Get
            Return mDataTable
        End Get
        Set(ByVal value As System.Data.DataTable)
            mDataTable = value
        End Set
    End Property

    ''' <summary>The stock movements of the breakdown, one per row it moves.</summary>
    Public MustOverride ReadOnly Property StockData() As Business.Negocio.StockData()

    ''' <summary>A copy of the rows that take part in the movement (the ones with quantity, or the serials picked).</summary>
    Protected Friend MustOverride Function TablaDesglose() As System.Data.DataTable

    ''' <summary>A movement of this breakdown with the data of the line filled in.</summary>
    Protected Function NuevoStockData(ByVal fila As System.Data.DataRow) As Business.Negocio.StockData
        Dim articulo As String = mIDArticulo
        Dim almacen As String = mIDAlmacen
        If fila.Table.Columns.Contains("IDArticulo") AndAlso Not IsDBNull(fila("IDArticulo")) Then articulo = CStr(fila("IDArticulo"))
        If fila.Table.Columns.Contains("IDAlmacen") AndAlso Not IsDBNull(fila("IDAlmacen")) Then almacen = CStr(fila("IDAlmacen"))
        Dim sd As New Business.Negocio.StockData(articulo, almacen, 0, 0, 0, mFechaDocumento, mTipoMovimiento, mDocumento, mIDDocumento)
        If fila.Table.Columns.Contains("Ubicacion") Then sd.Ubicacion = fila("Ubicacion") & String.Empty
        Return sd
    End Function

    Friend Shared Function ValorDoble(ByVal valor As Object) As Double
        If valor Is Nothing OrElse IsDBNull(valor) OrElse Not IsNumeric(valor) Then Return 0
        Return CDbl(valor)
    End Function

    ''' <summary>Adds the column when the table lacks it; Double columns start at 0 in every row.</summary>
    Friend Shared Sub AsegurarColumna(ByVal tabla As System.Data.DataTable, ByVal nombre As String, ByVal tipo As Type)
        If tabla.Columns.Contains(nombre) Then Return
        Dim col As System.Data.DataColumn = tabla.Columns.Add(nombre, tipo)
        If tipo Is GetType(Double) Then
            For Each fila As System.Data.DataRow In tabla.Rows
                If fila.RowState <> System.Data.DataRowState.Deleted Then fila(col) = 0
            Next
            col.DefaultValue = 0
        ElseIf tipo Is GetType(Boolean) Then
            For Each fila As System.Data.DataRow In tabla.Rows
                If fila.RowState <> System.Data.DataRowState.Deleted Then fila(col) = False
            Next
            col.DefaultValue = False
        End If
    End Sub

End Class
