Namespace Expertis.Business.RH

    ''' <summary>RHITParteLesionada (tbRHITParteLesionada: IDParteLesionada, DescParteLesionada), kept by the human resources screens (054).</summary>
    Public Class RHITParteLesionada
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbRHITParteLesionada"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
