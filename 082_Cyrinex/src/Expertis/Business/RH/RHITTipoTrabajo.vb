Namespace Expertis.Business.RH

    ''' <summary>RHITTipoTrabajo (tbRHITTipoTrabajo: IDTipoTrabajo, DescTipoTrabajo), kept by the human resources screens (054).</summary>
    Public Class RHITTipoTrabajo
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbRHITTipoTrabajo"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
