Namespace Expertis.Business.RH

    ''' <summary>RHITActividadFisica (tbRHITActividadFisica: IDActividadFisica, DescActividadFisica), kept by the human resources screens (054).</summary>
    Public Class RHITActividadFisica
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbRHITActividadFisica"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
