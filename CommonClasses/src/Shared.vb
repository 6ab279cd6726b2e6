''' <summary>
''' Settings shared by the lot and serial-number stock dialogs (LoteStockableUserDialog,
''' NSerieStockableUserDialog): the class of movement a document line makes and the way the serial
''' dialog counts the serials picked.
''' </summary>
Public NotInheritable Class [Shared]

    Private Sub New()
    End Sub

    ''' <summary>
    ''' The class of stock movement the line of a document makes, as the screens name it. It tells the
    ''' dialogs whether stock leaves the warehouse (an exit: only lots and serials in stock are picked,
    ''' nothing new can be added) or enters it (an entry: new lots and serials may be typed). See
    ''' EsSalida.
    ''' </summary>
    Public Enum ClaseMovimiento
        Entrada
        Salida
        EntradaSalida
        Venta
        VentaAlbaranes
        AlbaranVenta
        PedidoVenta
        Compra
        AlbaranCompra
        AlbaranCompraIN
        DevCompra
        Solicitado
        Consumo
        SalidaProduccion
        OrdenTrabajo
        STOutMan
    End Enum

    ''' <summary>
    ''' How the serial dialog counts the serials picked or typed against the quantity of the line.
    ''' Ninguno and NoActualizarNumeroSalidas leave the count free; every other mode asks for as many
    ''' serials as units the line moves (its quantity without sign).
    ''' </summary>
    Public Enum ModoRecuentoSalidas
        Normal
        Ninguno
        MostrarRecuento
        Stockables
        Todas
        Todos
        Salida
        Envio
        Recepción
        UnicasRegistros
        Desagrupada
        TipoMovimiento
        SalidasDeStock
        SalidasADeposito
        SalidasAExpedicion
        TotalConsumido
        ActualizarNumeroSalidas
        NoActualizarNumeroSalidas
        PrecintasDisponibles
        PrecintasTotales
        LeerMovimientosPorDocumento
        LeerMovimientosAlbaranVentaLinea
    End Enum

    ''' <summary>
    ''' True for the classes whose movement takes stock out of the warehouse: sales, consumptions,
    ''' production and work-order exits, purchase returns, requested transfers.
    ''' </summary>
    Friend Shared Function EsSalida(ByVal clase As ClaseMovimiento) As Boolean
        Select Case clase
            Case ClaseMovimiento.Salida, ClaseMovimiento.EntradaSalida, ClaseMovimiento.Venta, ClaseMovimiento.VentaAlbaranes, _
                 ClaseMovimiento.AlbaranVenta, ClaseMovimiento.PedidoVenta, ClaseMovimiento.DevCompra, ClaseMovimiento.Solicitado, _
                 ClaseMovimiento.Consumo, ClaseMovimiento.SalidaProduccion, ClaseMovimiento.OrdenTrabajo, ClaseMovimiento.STOutMan
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>True when the mode asks for as many serials as units the line moves.</summary>
    Friend Shared Function RecuentoObligatorio(ByVal modo As ModoRecuentoSalidas) As Boolean
        Return modo <> ModoRecuentoSalidas.Ninguno AndAlso modo <> ModoRecuentoSalidas.NoActualizarNumeroSalidas
    End Function

End Class
