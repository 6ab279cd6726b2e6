Namespace Expertis.Business.RH

    ''' <summary>RHSubvencion (tbRHSubvencion: IDSubvencion, DescSubvencion), kept by the human resources screens (054).</summary>
    Public Class RHSubvencion
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbRHSubvencion"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
