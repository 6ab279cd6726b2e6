''' <summary>
''' The taxable bases of a sales invoice, one per VAT type: base, VAT and surcharge in the invoice's
''' currency and in currency A (the VAT books and the VAT close read them).
''' </summary>
Public Class FacturaVentaBaseImponible
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbFacturaVentaBaseImponible"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
