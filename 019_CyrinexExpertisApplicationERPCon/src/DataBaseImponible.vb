''' <summary>
''' One VAT group of a till sale while its totals are worked out (MntoTPV): the VAT type, the
''' taxable base of its lines and their VAT (which holds, until it is split, the VAT-included gross
''' of lines priced with VAT).
''' </summary>
Public Class DataBaseImponible
    Public IDTipoIva As String
    Public BaseImponible As Double
    Public ImporteIVA As Double

    Public Sub New(ByVal IDTipoIva As String)
        Me.IDTipoIva = IDTipoIva
    End Sub
End Class
