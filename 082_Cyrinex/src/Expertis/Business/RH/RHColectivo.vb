Namespace Expertis.Business.RH

    ''' <summary>RHColectivo (tbRHColectivo: IDColectivo, DescColectivo), kept by the human resources screens (054).</summary>
    Public Class RHColectivo
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbRHColectivo"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
