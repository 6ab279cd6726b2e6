Namespace Expertis.Business.RH

    ''' <summary>RHPrueba (tbRHPrueba: IDPrueba, DescPrueba), kept by the human resources screens (054).</summary>
    Public Class RHPrueba
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbRHPrueba"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
