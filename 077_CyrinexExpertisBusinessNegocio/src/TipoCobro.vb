''' <summary>Kinds of collection (tbMaestroTipoCobro: IDTipoCobro, DescTipo), chosen on the collections and by the treasury simulation's filter (056).</summary>
Public Class TipoCobro
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroTipoCobro"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
