Namespace Expertis.Business.RH

    ''' <summary>RHAccionParticipante (tbRHAccionFormacionParticipante: IDAccion, IDOperario), kept by the human resources screens (054).</summary>
    Public Class RHAccionParticipante
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbRHAccionFormacionParticipante"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
