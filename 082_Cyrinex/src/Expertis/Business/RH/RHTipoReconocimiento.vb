Namespace Expertis.Business.RH

    ''' <summary>RHTipoReconocimiento (tbRHTipoReconocimiento: IDTipoReconocimiento, DescTipoReconocimiento), kept by the human resources screens (054).</summary>
    Public Class RHTipoReconocimiento
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbRHTipoReconocimiento"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
