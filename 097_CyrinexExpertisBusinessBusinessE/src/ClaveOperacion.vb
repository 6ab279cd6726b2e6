Namespace Cyrinex.Expertis.Business.BusinessEnum

    ''' <summary>
    ''' The VAT books' operation key of a sales invoice (tbFacturaVentaCabecera.ClaveOperacion,
    ''' also named by counters and voucher types). An invoice made from a till sale or a till
    ''' return (Venta, Devolucion) keeps its lines and payment data as the till left them; a
    ''' correcting invoice under art. 80.Cinco LIVA and an operation by a business not
    ''' established in Spain are the keys whose e-invoice does not lock the invoice.
    ''' </summary>
    Public Enum ClaveOperacion
        Normal = 0
        Venta = 1
        Devolucion = 2
        Factura_rectificadora_art_80_Cinco_LIVA = 3
        Llevadas_a_cabo_por_empresarios_no_establecidos = 4
    End Enum

End Namespace
