''' <summary>Remittances of collections to the bank (tbRemesa): how they were negotiated and their advance posting state.</summary>
Public Class Remesa
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbRemesa"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

''' <summary>Remittances of payments to the bank (tbRemesaPago).</summary>
Public Class RemesaPago
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbRemesaPago"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

''' <summary>The purchase invoices linked to an advance remittance (tbRemesaCobroFacturaCompra).</summary>
Public Class RemesaCobroFacturaCompra
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbRemesaCobroFacturaCompra"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

''' <summary>Banks (tbMaestroBanco): the bank codes of the customers' accounts.</summary>
Public Class Banco
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroBanco"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
