Namespace Expertis.Business.RH

    ''' <summary>RHTipoEncuesta (tbRHTipoEncuesta: IDTipoEncuesta, DescTipoEncuesta), kept by the human resources screens (054).</summary>
    Public Class RHTipoEncuesta
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbRHTipoEncuesta"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
