Namespace Expertis.Business.RH

    ''' <summary>RHTipoExcedencia (tbRHExcedencia: IDExcedencia, DescExcedencia), kept by the human resources screens (054).</summary>
    Public Class RHTipoExcedencia
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbRHExcedencia"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
