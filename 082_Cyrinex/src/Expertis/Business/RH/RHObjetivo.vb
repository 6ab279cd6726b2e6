Namespace Expertis.Business.RH

    ''' <summary>RHObjetivo (tbRHObjetivo: IDObjetivo, DescObjetivo), kept by the human resources screens (054).</summary>
    Public Class RHObjetivo
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbRHObjetivo"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
