Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' State of a managed document (107 GD, tbDcmMaestroDocumento.Estado): a draft on a local path
    ''' (Minutas) or a copy kept in the documents repository (Servidor), its approval (Activo,
    ''' Pendiente), the request/generation cycle of the documents screen (SolicitadoCreacion,
    ''' Generado) and the signature of a document generated from a file (CreadoNoFirmado,
    ''' CreadoFirmado).
    ''' </summary>
    Public Enum enumEstadoDoc
        Minutas = 0
        Servidor = 1
        Activo = 2
        Pendiente = 3
        SolicitadoCreacion = 4
        Generado = 5
        CreadoNoFirmado = 6
        CreadoFirmado = 7
    End Enum
End Namespace
