Namespace Cyrinex.Expertis.Business.BusinessEnum

    ''' <summary>
    ''' The quality analysis state of a work order's operation (column EstadoAnalisis of its route):
    ''' no analysis applies, one is pending, or it was passed or failed. The work order screen (045)
    ''' lists them on the operations grid and keeps NoAplica from being changed.
    ''' </summary>
    Public Enum enumanaEstado
        NoAplica = 0
        Pendiente = 1
        Aceptado = 2
        Rechazado = 3
    End Enum

    ''' <summary>
    ''' The origin of a work order (TipoOrigen of its origins, the values of enumofoTipoOrigen) as
    ''' the work order screen (045) names it when it chooses the lookup of an origin's number.
    ''' </summary>
    Public Enum ETipoSolicitudTransferencia
        PEDIDODEVENTA = enumofoTipoOrigen.ofoPedidoVenta
        ALMACEN = enumofoTipoOrigen.ofoStockPuntoPedido
        ORDENFABRICACION = enumofoTipoOrigen.ofoExplosionOrden
        PREVISION = enumofoTipoOrigen.ofoPrevisionVenta
        OBRA = enumofoTipoOrigen.ofoObra
        OT = enumofoTipoOrigen.ofoMantenimiento
        PROGRAMA = enumofoTipoOrigen.ofoPrograma
        SOLICITUDDETRANSFERENCIA = enumofoTipoOrigen.ofoSolicitudTransferencia
    End Enum

End Namespace
