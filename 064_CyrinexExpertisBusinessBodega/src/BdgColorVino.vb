''' <summary>Wine colours (tbBdgColorVino: IDColorVino, DescColorVino and the grape type TipoVariedad they come from), kept by 005's BdgMntoColorVino grid.</summary>
Public Class BdgColorVino
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgColorVino"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
