Namespace Global.Cyrinex.Expertis.Business.BodegaCuadernoCampo

    ''' <summary>
    ''' Fertiliser types of the notebook's fertilisations (tbBdgMaestroTipoAbono: IDTipoAbono, DescTipoAbono).
    ''' </summary>
    Public Class BdgTipoAbono
        Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
        Private Const cnEntidad As String = "tbBdgMaestroTipoAbono"
        Public Sub New()
            MyBase.New(cnEntidad)
        End Sub
    End Class

End Namespace
