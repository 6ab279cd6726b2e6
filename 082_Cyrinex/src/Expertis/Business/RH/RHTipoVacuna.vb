Namespace Expertis.Business.RH

    ''' <summary>RHTipoVacuna (tbRHVacuna: IDVacuna, DescVacuna), kept by the human resources screens (054).</summary>
    Public Class RHTipoVacuna
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbRHVacuna"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
