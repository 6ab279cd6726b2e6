''' <summary>The classifications of the operation types (tbBdgClasificacionTipoOp: IdClasificacion, DescClasificacion).</summary>
Public Class BdgClasificacionTipoOp
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper
    Private Const cnEntidad As String = "tbBdgClasificacionTipoOp"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
