''' <summary>
''' The states of a declaration and of a field notebook (tbBdgDeclaracionEstado: IDDeclaracionEstado,
''' DescDeclaracionEstado): 009's declarations query and 008's field notebook offer them to choose.
''' </summary>
Public Class BdgDeclaracionEstado
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgDeclaracionEstado"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
