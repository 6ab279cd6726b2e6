Namespace Expertis.Business.RH

    ''' <summary>RHAgrupacionTripartita (tbRHAgrupacionTripartita: IDAgrupacionTripartita, DescAgrupacion), kept by the human resources screens (054).</summary>
    Public Class RHAgrupacionTripartita
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbRHAgrupacionTripartita"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
