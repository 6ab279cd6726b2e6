''' <summary>
''' Types of voucher (tbMaestroTipoComprobante: IDTipoComprobante, DescTipoComprobante, the VAT
''' books' ClaveOperacion, Sistema for the program's own types); a counter may name one (126's
''' MntoContador), and 061's MntoTipoComprobante keeps them.
''' </summary>
Public Class TipoComprobante
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroTipoComprobante"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
