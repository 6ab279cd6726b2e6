Namespace Global.Cyrinex.Expertis.Business.BodegaCuadernoCampo

    ''' <summary>
    ''' Kinds of observation points (tbBdgMaestroTipoObservatorio: IDTipoObservatorio, DescTipoObservatorio), kept by 007's BdgMntoTipoObservatorio.
    ''' </summary>
    Public Class BdgTipoObservatorio
        Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
        Private Const cnEntidad As String = "tbBdgMaestroTipoObservatorio"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
