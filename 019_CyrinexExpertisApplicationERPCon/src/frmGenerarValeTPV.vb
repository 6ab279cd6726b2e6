''' <summary>
''' The voucher dialog the payment screen (frmCobrar) opens for a change or a refund: the till's
''' voucher dialog (frmGenerarVale) under the name that screen uses.
''' </summary>
Public Class frmGenerarValeTPV
    Inherits frmGenerarVale
End Class
