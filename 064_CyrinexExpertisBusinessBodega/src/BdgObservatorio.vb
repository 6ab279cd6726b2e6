Namespace Global.Cyrinex.Expertis.Business.BodegaCuadernoCampo

    ''' <summary>
    ''' The observation points of the vineyards (tbBdgObservatorio, keyed by IDObservatorio): description, kind (IDTipoObservatorio) and position (Latitud, Longitud); the vineyards each watches are in BdgObservatorioFinca. The grouped work reports analyse them as they analyse vineyards.
    ''' </summary>
    Public Class BdgObservatorio
        Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
        Private Const cnEntidad As String = "tbBdgObservatorio"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
