''' <summary>Transfer file models (tbModeloTransferencia: Tipo, Descripcion), chosen on the own bank (145).</summary>
Public Class ModeloTransferencia
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbModeloTransferencia"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
