''' <summary>
''' Grape varieties (tbBdgVariedad: IDVariedad, DescVariedad, their grape type TipoVariedad -
''' red or white, BdgTipoVariedad - and the species IDEspecie), kept by 005's BdgVariedad grid.
''' </summary>
Public Class BdgVariedad
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgVariedad"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
