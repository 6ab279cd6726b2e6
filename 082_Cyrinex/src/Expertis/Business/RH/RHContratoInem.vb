Namespace Expertis.Business.RH

    ''' <summary>RHContratoInem (tbRHContratoInem: IDContratoInem, DescContratoInem), kept by the human resources screens (054).</summary>
    Public Class RHContratoInem
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbRHContratoInem"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
