Namespace Expertis.Business.RH

    ''' <summary>RHAptitud (tbRHAptitud: IDAptitud, DescAptitud), kept by the human resources screens (054).</summary>
    Public Class RHAptitud
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbRHAptitud"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
