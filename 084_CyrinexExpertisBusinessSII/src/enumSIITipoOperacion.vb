''' <summary>
''' Kind of message sent to the SII (register, change, cancel, query); stored with each sending
''' line (TipoOperacion). Names callers use for one kind share its value.
''' </summary>
Public Enum enumSIITipoOperacion
    Alta = 0
    Envio = 0
    Modificacion = 1
    Modificación = 1
    Modificar = 1
    Baja = 2
    Anulacion = 2
    Borrar = 2
    BajaFacturasEmitidas = 2
    Consulta = 3
    Consultar = 3
    ConsultaFactInformadas = 4
    AltaIvaViajeros = 5
    ModifIvaViajeros = 6
    InformacionPrevia = 7
End Enum
