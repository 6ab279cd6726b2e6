Namespace Expertis.Business.RH

    ''' <summary>RHTipoCarnet (tbRHTipoCarnet: IDCarnet, DescCarnet), kept by the human resources screens (054).</summary>
    Public Class RHTipoCarnet
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbRHTipoCarnet"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
