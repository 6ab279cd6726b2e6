''' <summary>
''' State of a SILICIE entry as the ledger screen shows it (the Estado column of vBdgCISilicieAsiento,
''' from fSilicieEstadoEnvioAsiento): pending until it is sent; only pending entries are sent and only
''' entries sent and accepted may be cancelled or changed. Its values are SilicieEstadoEnvioMvto's.
''' </summary>
Public Enum EstadoAsientoSilicie
    Pendiente = 0
    Enviado = 1
    EnviadoConErrores = 2
    Anulado = 3
    AnuladoConErrores = 4
    Anulacion = 5
End Enum
