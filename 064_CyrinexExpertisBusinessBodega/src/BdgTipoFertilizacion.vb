Namespace Global.Cyrinex.Expertis.Business.BodegaCuadernoCampo

    ''' <summary>
    ''' Fertilisation types of the notebook's fertilisations (tbBdgMaestroTipoFertilizacion: IDTipoFertilizacion, DescTipoFertilizacion).
    ''' </summary>
    Public Class BdgTipoFertilizacion
        Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
        Private Const cnEntidad As String = "tbBdgMaestroTipoFertilizacion"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
