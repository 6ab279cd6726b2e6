Namespace Cyrinex.Expertis.Business.BusinessEnum
    ''' <summary>
    ''' The document an EDI format (tbEDIFormatoLineas.Entidad) reads or writes: the orders received
    ''' (035's reading screen lists Entidad 1), the delivery notes and the invoices sent (its delivery
    ''' note and invoice screens list 2 and 3).
    ''' </summary>
    Public Enum enumEntidad
        Pedido = 1
        Albaran = 2
        Factura = 3
    End Enum
End Namespace
