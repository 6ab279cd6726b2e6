''' <summary>
''' Revision levels of an item (tbArticuloNivelRevision: IDArticulo, NivelRevision, FechaRevision,
''' Descripcion, Texto; 004 Articulos: frmNivelRevision).
''' </summary>
Public Class ArticuloNivelRevision
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbArticuloNivelRevision"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
