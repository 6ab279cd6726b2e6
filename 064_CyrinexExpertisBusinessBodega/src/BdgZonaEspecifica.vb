Namespace Global.Cyrinex.Expertis.Business.BodegaCuadernoCampo

    ''' <summary>
    ''' Specific (environmental) zones of a type (tbBdgMaestroZonaEspecifica: IDZonaEspecifica, NZonaEspecifica, DescZonaEspecifica, IDTipoZonaEspecifica); the vineyards inside each are in BdgFincaZonaEspecifica.
    ''' </summary>
    Public Class BdgZonaEspecifica
        Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
        Private Const cnEntidad As String = "tbBdgMaestroZonaEspecifica"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
