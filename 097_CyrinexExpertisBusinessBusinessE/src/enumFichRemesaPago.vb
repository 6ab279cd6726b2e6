Namespace Cyrinex.Expertis.Business.BusinessEnum

    ''' <summary>
    ''' What a payment remittance's confirming file sends to the bank (076 ModelosBancarios): each
    ''' payment (or grouped payment) on its own, or the invoices behind them, by their due date or
    ''' invoice by invoice.
    ''' </summary>
    Public Enum enumFichRemesaPago
        CadaPagoParaCadaPagoAgrupado = 0
        ConfirmingFraPorVencer = 1
        ConfirmingFraPorFactura = 2
    End Enum

End Namespace
