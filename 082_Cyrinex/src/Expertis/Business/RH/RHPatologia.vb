Namespace Expertis.Business.RH

    ''' <summary>RHPatologia (tbRHPatologia: IDPatologia, DescPatologia), kept by the human resources screens (054).</summary>
    Public Class RHPatologia
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbRHPatologia"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
