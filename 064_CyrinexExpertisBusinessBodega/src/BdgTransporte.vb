''' <summary>The harvest's transport (tbBdgTransporte: IDTransporte, DescTransporte, Matricula, its kind TipoTransporte - carrier 0, tractor 1, trailer 2 (BdgTipoTransporte), as the grape intake filters them - and the vehicle's Tara), kept by 005's BdgTransporte grid.</summary>
Public Class BdgTransporte
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgTransporte"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
