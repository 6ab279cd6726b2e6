''' <summary>Languages (tbMaestroIdioma: IDIdioma, DescIdioma) a customer's documents are printed in.</summary>
Public Class Idioma
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroIdioma"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
