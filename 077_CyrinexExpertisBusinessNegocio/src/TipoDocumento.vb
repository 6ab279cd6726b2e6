''' <summary>Kinds of warehouse document (tbMaestroTipoDocumento: IDTipoDocumento, DescTipoDocumento and
''' the SILICIE codes 010's BdgMntoSilicieTipoDocumentoAlmacen sets on them).</summary>
Public Class TipoDocumento
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroTipoDocumento"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
