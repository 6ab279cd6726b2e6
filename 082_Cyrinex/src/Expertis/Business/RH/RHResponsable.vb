Namespace Expertis.Business.RH

    ''' <summary>RHResponsable (tbRHResponsable: IDResponsable, DescResponsable), kept by the human resources screens (054).</summary>
    Public Class RHResponsable
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbRHResponsable"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
