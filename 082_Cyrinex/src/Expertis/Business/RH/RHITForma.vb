Namespace Expertis.Business.RH

    ''' <summary>RHITForma (tbRHITForma: IDForma, DescForma), kept by the human resources screens (054).</summary>
    Public Class RHITForma
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbRHITForma"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
