''' <summary>
''' The names the session's enumerations table (xenumerate) holds the winery's enumerations by, for the
''' screens that read their texts (EnumData): the kinds of deposit (TipoDeposito).
''' </summary>
Public NotInheritable Class EnumBdgEnums
    Private Sub New()
    End Sub

    Public Const BdgTipoDeposito As String = "TipoDeposito"
End Class
