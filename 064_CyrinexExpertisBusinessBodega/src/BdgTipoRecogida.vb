''' <summary>How grapes are picked (tbBdgMaestroTipoRecogida: IDTipoRecogida, DescTipoRecogida), kept by 005's BdgTipoRecogidaVendimia grid.</summary>
Public Class BdgTipoRecogida
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgMaestroTipoRecogida"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
