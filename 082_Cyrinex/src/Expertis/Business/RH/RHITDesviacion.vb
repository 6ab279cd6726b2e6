Namespace Expertis.Business.RH

    ''' <summary>RHITDesviacion (tbRHITDesviacion: IDDesviacion, DescDesviacion), kept by the human resources screens (054).</summary>
    Public Class RHITDesviacion
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbRHITDesviacion"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
