''' <summary>Confirming file models (tbModeloConfirming: Tipo, Descripcion), chosen on the own bank (145).</summary>
Public Class ModeloConfirming
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbModeloConfirming"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
