Namespace Cyrinex.Expertis.Business.BusinessEnum

    ''' <summary>
    ''' The side of the business a document or a process belongs to: sales (customers) or purchases
    ''' (suppliers). The advances and error dialogs show the customer or the supplier by it. Some
    ''' callers name the sides in singular (Venta, Compra); those names share the values.
    ''' </summary>
    Public Enum Circuito
        Ventas = 0
        Compras = 1
        Venta = 0
        Compra = 1
    End Enum

    ''' <summary>
    ''' How the work orders of an asset of a preventive plan planned by date are spaced
    ''' (tbPreventivoActivo.Criterio; MntoOTGeneraPreventivo reads it as a flag): on the fixed dates
    ''' counted from the start date (0), or every period counted from the last intervention (1).
    ''' </summary>
    Public Enum emumpaCriterioPlanificaion
        FechaFija
        Frecuencia
    End Enum

End Namespace
