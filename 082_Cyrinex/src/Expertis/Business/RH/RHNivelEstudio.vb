Namespace Expertis.Business.RH

    ''' <summary>RHNivelEstudio (tbRHNivelEstudio: IdEstudio, DescEstudio), kept by the human resources screens (054).</summary>
    Public Class RHNivelEstudio
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbRHNivelEstudio"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
