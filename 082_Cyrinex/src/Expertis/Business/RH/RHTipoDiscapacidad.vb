Namespace Expertis.Business.RH

    ''' <summary>RHTipoDiscapacidad (tbRHTipoDiscapacidad: IDDiscapacidad, DescDiscapacidad), kept by the human resources screens (054).</summary>
    Public Class RHTipoDiscapacidad
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbRHTipoDiscapacidad"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
