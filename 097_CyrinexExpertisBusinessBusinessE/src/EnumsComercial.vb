Namespace Cyrinex.Expertis.Business.BusinessEnum

    ''' <summary>
    ''' State of a commercial offer (tbOfertaComercialCabecera.IDEstadoOferta, rows of
    ''' tbOfertaComercialEstado): a new offer is a prospect (0); printing or mailing it sends it (1);
    ''' a new version marks the previous one as revision sent; an offer may be rejected, or accepted
    ''' into a contract or a manufacturing order.
    ''' </summary>
    Public Enum enumEstadoOfertaComercial
        Prospecto = 0
        Enviada = 1
        RevisionEnviada = 2
        Rechazada = 3
        EnContrato = 4
        EnParteFabricacion = 5
    End Enum

End Namespace
