Namespace Expertis.Business.RH

    ''' <summary>RHSancion (tbRHSancion: IDSancion, DescSancion), kept by the human resources screens (054).</summary>
    Public Class RHSancion
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbRHSancion"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
