Namespace Expertis.Business.RH

    ''' <summary>RHModalidadFormacion (tbRHModalidadFormacion: IDModalidad, DescModalidad), kept by the human resources screens (054).</summary>
    Public Class RHModalidadFormacion
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbRHModalidadFormacion"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
