''' <summary>Sales promotions (tbPromocionCabecera: IDPromocion, DescPromocion, FechaDesde, FechaHasta) the customers take part in (ClientePromocion).</summary>
Partial Public Class PromocionCabecera
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbPromocionCabecera"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
