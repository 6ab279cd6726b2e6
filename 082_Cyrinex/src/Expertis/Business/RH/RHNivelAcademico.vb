Namespace Expertis.Business.RH

    ''' <summary>RHNivelAcademico (tbRHNivelAcademico: IDNivelAcademico, DescNivelAcademico), kept by the human resources screens (054).</summary>
    Public Class RHNivelAcademico
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbRHNivelAcademico"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
