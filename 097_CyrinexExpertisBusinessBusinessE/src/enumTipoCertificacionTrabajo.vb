Namespace Cyrinex.Expertis.Business.BusinessEnum

    ''' <summary>
    ''' Type of a work's certification line (its TipoCertificacion) as the projects screen (044)
    ''' styles it: for the client or for production (the values of enumTipoCertificacion).
    ''' </summary>
    Public Enum enumTipoCertificacionTrabajo
        CertificacionCliente = enumTipoCertificacion.Cliente
        CertificacionProduccion = enumTipoCertificacion.Produccion
    End Enum

End Namespace
