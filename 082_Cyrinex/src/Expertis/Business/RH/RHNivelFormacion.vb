Namespace Expertis.Business.RH

    ''' <summary>RHNivelFormacion (tbRHNivelFormacion: IDNivel, DescNivel), kept by the human resources screens (054).</summary>
    Public Class RHNivelFormacion
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbRHNivelFormacion"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
