Namespace Global.Cyrinex.Expertis.Business.BodegaCuadernoCampo

    ''' <summary>
    ''' Intervention measures of an advised parcel's treatment (tbBdgMaestroMedidaIntervencion: IDMedidaIntervencion, DescMedidaIntervencion).
    ''' </summary>
    Public Class BdgMedidaIntervencion
        Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
        Private Const cnEntidad As String = "tbBdgMaestroMedidaIntervencion"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
