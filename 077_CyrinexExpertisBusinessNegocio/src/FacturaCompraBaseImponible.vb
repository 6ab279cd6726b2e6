''' <summary>
''' The taxable bases of a purchase invoice, one per VAT type: base, VAT and surcharge in the invoice's
''' currency and in currency A (the VAT books and the VAT close read them).
''' </summary>
Public Class FacturaCompraBaseImponible
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbFacturaCompraBaseImponible"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
