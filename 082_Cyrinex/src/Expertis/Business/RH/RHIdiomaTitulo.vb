Namespace Expertis.Business.RH

    ''' <summary>RHIdiomaTitulo (tbRHIdiomaTitulo: IDIdioma, IDTitulo, DescTitulo), kept by the human resources screens (054).</summary>
    Public Class RHIdiomaTitulo
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbRHIdiomaTitulo"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
