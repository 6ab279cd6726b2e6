Namespace Expertis.Business.RH
    ''' <summary>
    ''' Social Security contract types (tbRHContratoSS, keyed by IDContratoSS, with DescContratoSS),
    ''' the type every employee contract names.
    ''' </summary>
    Public Class RHContratoSS
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbRHContratoSS"

        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class
End Namespace
