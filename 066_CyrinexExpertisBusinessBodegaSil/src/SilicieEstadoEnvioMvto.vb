''' <summary>
''' Sending state of a SILICIE entry, as fSilicieEstadoEnvioAsiento gives it from the entry and its
''' sending control lines: not sent yet; sent and accepted by the agency (Enviado, shown as presented
''' correctly) or refused with errors; its cancellation sent and accepted (EnviadoAnulado) or refused;
''' and an entry that is itself the cancellation of another (EnviadoAnulacion). Only an entry not sent
''' yet may be changed or deleted.
''' </summary>
Public Enum SilicieEstadoEnvioMvto
    NoEnviado = 0
    Enviado = 1
    Presentado_Correctamente = 1
    Presentado_Con_Errores = 2
    EnviadoAnulado = 3
    Presentacion_Anulada_Con_Errores = 4
    EnviadoAnulacion = 5
End Enum
