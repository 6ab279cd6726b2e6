''' <summary>Packaging types (tbBdgTipoEmbalaje: IDTipoEmbalaje, DescTipoEmbalaje), kept by 005's BdgMntoTipoEmbalaje grid.</summary>
Public Class BdgTipoEmbalaje
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgTipoEmbalaje"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
