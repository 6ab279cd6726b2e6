Namespace Expertis.Business.RH

    ''' <summary>RHTipoBaja (tbRHTipoBaja: IDTipoBaja, DescTipoBaja), kept by the human resources screens (054).</summary>
    Public Class RHTipoBaja
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbRHTipoBaja"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
