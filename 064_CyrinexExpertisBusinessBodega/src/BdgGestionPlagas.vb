Namespace Global.Cyrinex.Expertis.Business.BodegaCuadernoCampo

    ''' <summary>
    ''' Pest management systems of the field notebook, keyed by their declaration code (tbBdgMaestroGestionPlagas: ClaveDeclaracion, DescGestionPlagas): the advisers and the crop parcels of a notebook name one.
    ''' </summary>
    Public Class BdgGestionPlagas
        Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
        Private Const cnEntidad As String = "tbBdgMaestroGestionPlagas"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
