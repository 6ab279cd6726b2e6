''' <summary>The machines (work centres) an operation type proposes (tbBdgTipoOperacionCentro: IDTipoOperacion, IDCentro, Tiempo, PorCantidad - a centre with a unit of measure is imputed by quantity).</summary>
Public Class BdgTipoOperacionCentro
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgTipoOperacionCentro"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
