''' <summary>Depreciation groups of the fixed assets (tbMaestroGrupoAmortizacion: IDGrupoAmortiz, its depreciation type IDTipoAmortiz and the accounts the depreciation run posts to), kept by 037's MntoGrupoAmortizacion.</summary>
Public Class GrupoAmortizacion
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroGrupoAmortizacion"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
