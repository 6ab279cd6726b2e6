Namespace Expertis.Business.RH

    ''' <summary>RHITTipoLesion (tbRHITTipoLesion: IDTipoLesion, DescTipoLesion), kept by the human resources screens (054).</summary>
    Public Class RHITTipoLesion
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbRHITTipoLesion"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
