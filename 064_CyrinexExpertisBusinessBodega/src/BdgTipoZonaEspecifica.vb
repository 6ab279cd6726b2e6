Namespace Global.Cyrinex.Expertis.Business.BodegaCuadernoCampo

    ''' <summary>
    ''' Types of specific (environmental) zones (tbBdgMaestroTipoZonaEspecifica: IDTipoZonaEspecifica, DescTipoZonaEspecifica).
    ''' </summary>
    Public Class BdgTipoZonaEspecifica
        Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
        Private Const cnEntidad As String = "tbBdgMaestroTipoZonaEspecifica"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
