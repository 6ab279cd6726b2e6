Namespace Global.Cyrinex.Expertis.Business.BodegaCuadernoCampo

    ''' <summary>
    ''' The vineyards (IDFinca) that lie in a specific zone (IDZonaEspecifica): the notebook's environmental parcels offer only the zones of their vineyard and the vineyards of their zone.
    ''' </summary>
    Public Class BdgFincaZonaEspecifica
        Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
        Private Const cnEntidad As String = "tbBdgFincaZonaEspecifica"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
