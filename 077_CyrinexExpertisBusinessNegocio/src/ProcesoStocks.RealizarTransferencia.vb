''' <summary>A transfer of an article between two warehouses: its output and its input under one movement number.</summary>
<Serializable()> Public Class DataTransferencia
    Public NumeroMovimiento As Integer
    Public Salida As StockData
    Public Entrada As StockData

    Public Sub New(ByVal NumeroMovimiento As Integer, ByVal Salida As StockData, ByVal Entrada As StockData)
        Me.NumeroMovimiento = NumeroMovimiento
        Me.Salida = Salida
        Me.Entrada = Entrada
    End Sub
End Class

Partial Public Class ProcesoStocks

    Partial Public Class DataActualizarMovimiento
        ''' <summary>ValidarMovimiento: the date and document the movement takes.</summary>
        Public FechaDocumento As Date
        Public Documento As String

        Public Sub New(ByVal TipoActualizacion As BusinessEnum.enumTipoActualizacion, ByVal IDLineaMovimiento As Integer, ByVal FechaDocumento As Date, ByVal Documento As String, ByVal Sincronizar As Boolean)
            Me.New(TipoActualizacion, IDLineaMovimiento, Sincronizar)
            Me.FechaDocumento = FechaDocumento
            Me.Documento = Documento
        End Sub
    End Class

    ''' <summary>
    ''' Makes a transfer: the output from the source warehouse, then, when it went through (or the
    ''' article keeps no stock), the input into the destination. Returns both results (output first;
    ''' the input is Nothing when the output failed), each with its state for the caller to act on.
    ''' </summary>
    <Task()> Public Shared Function Transferencia(ByVal data As DataTransferencia, ByVal services As ServiceProvider) As StockUpdateData()
        Dim resultados(1) As StockUpdateData
        resultados(0) = ProcessServer.ExecuteTask(Of DataNumeroMovimientoSinc, StockUpdateData)(AddressOf Salida, New DataNumeroMovimientoSinc(data.NumeroMovimiento, data.Salida, True), services)
        resultados(0).NumeroMovimiento = data.NumeroMovimiento
        If resultados(0).Estado <> EstadoStock.Erroneo AndAlso Not data.Entrada Is Nothing Then
            resultados(1) = ProcessServer.ExecuteTask(Of DataNumeroMovimientoSinc, StockUpdateData)(AddressOf Entrada, New DataNumeroMovimientoSinc(data.NumeroMovimiento, data.Entrada, True), services)
            resultados(1).NumeroMovimiento = data.NumeroMovimiento
        End If
        Return resultados
    End Function

End Class
