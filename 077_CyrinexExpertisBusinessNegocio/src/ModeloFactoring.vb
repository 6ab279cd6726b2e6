''' <summary>Factoring file models (tbModeloFactoring: Tipo, Descripcion), kept by 145's MntoModeloFactoring and chosen on the own bank.</summary>
Public Class ModeloFactoring
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbModeloFactoring"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
