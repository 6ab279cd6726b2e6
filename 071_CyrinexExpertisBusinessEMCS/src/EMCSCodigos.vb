''' <summary>
''' The EMCS code lists (tbEMCSCodigos): each row a code (IDCodigo) of a list (TipoCodigo,
''' BusinessEnum's enumTipoCodigoEMCS or TipoEMCSCodigo) with its description; the settings of
''' the part (service addresses, enumTipoCodigoEMCS.ConfiguracionSistema) are rows too.
''' </summary>
Public Class EMCSCodigos
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbEMCSCodigos"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
