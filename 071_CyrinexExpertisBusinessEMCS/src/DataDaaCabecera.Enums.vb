Partial Public Class DataDaaCabecera

    ''' <summary>
    ''' Guarantor of a received DAA (TipoGarante keeps its code as text): the agency's guarantor
    ''' type codes.
    ''' </summary>
    Public Enum enumTipoGarante As Int32
        GeneralATodaLaUE = 1
        TransportistaEnAduanaDeSalida = 2
        OperadorEnAduanaDeDestino = 4
        NoGarantizado = 5
        TransportistaEnAduanaDeSalidaYGeneralATodaLaUe = 12
        GeneralATodasLaUeYTransportista = 23
        TransportistaEnAduanaDeSalidaYOperadorEnAduanaDeDestino = 24
        GeneralATodasLaUeYOperadorEnAduanaDeDestino = 34
        OperadorEnAduanaDeDestinoYGeneralATodasLaUe = 134
        TransportistaEnAduanaDeSalidaYGeneralATodasLaUeYOperadorEnAduanaDeDestino = 234
    End Enum

    ''' <summary>Destination type of a received DAA (CodigoTipoDestino): the agency's codes.</summary>
    Public Enum enumTipoDestino As Int32
        DestinoNormal = 1
        Interrumpido = 2
        OperacionIniciadaModificadaConFin = 3
        OperacionFinalizadaReenvioDeProductos = 4
        RechazadoReenvioDeProductos = 5
        RechazoDevolucion = 6
        RechazoDevolucionReenvioProductos = 7
        OperacionFinalizadaDevolucion = 8
    End Enum

    ''' <summary>Who arranges the transport (OrganizacionTransporte): the agency's codes.</summary>
    Public Enum enumOrganismoTransporte As Int32
        Expedidor = 1
        Destinatario = 2
        ResponsableDelTransporte = 3
        Transportista = 4
    End Enum

End Class
