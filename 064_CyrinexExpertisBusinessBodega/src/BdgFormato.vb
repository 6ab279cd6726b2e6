''' <summary>Bottling formats (tbBdgFormato: IDFormato, DescFormato), kept by 005's BdgMntoFormato grid.</summary>
Public Class BdgFormato
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgFormato"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
