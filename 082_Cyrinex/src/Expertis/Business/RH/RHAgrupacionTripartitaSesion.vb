Namespace Expertis.Business.RH

    ''' <summary>RHAgrupacionTripartitaSesion (tbRHAgrupacionTripartitaSesion: IDSesion, DescSesion), kept by the human resources screens (054).</summary>
    Public Class RHAgrupacionTripartitaSesion
        Inherits BusinessHelper

        Private Const cnEntidad As String = "tbRHAgrupacionTripartitaSesion"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
