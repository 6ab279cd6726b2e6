Namespace Expertis.Business.RH

    ''' <summary>RHITLugar (tbRHITLugar: IDLugar, DescLugar), kept by the human resources screens (054).</summary>
    Public Class RHITLugar
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbRHITLugar"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
