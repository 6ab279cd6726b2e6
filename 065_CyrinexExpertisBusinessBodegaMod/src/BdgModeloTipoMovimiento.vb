''' <summary>
''' The movement types of a declaration model (tbBdgModeloTipoMovimiento, keyed by IDModelo and
''' IDModeloTipoMovimiento, with DescModeloTipoMovimiento and its ClaseMovimiento): a declaration
''' line names one of its model's types and shows the class of movement it stands for.
''' </summary>
Public Class BdgModeloTipoMovimiento
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgModeloTipoMovimiento"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
