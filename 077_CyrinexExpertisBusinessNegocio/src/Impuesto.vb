''' <summary>The taxes a document line may carry besides VAT (tbMaestroImpuesto: IDImpuesto, DescImpuesto, its rate, what it applies on and its accounts), kept by 061's MntoImpuestos.</summary>
Public Class Impuesto
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroImpuesto"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
