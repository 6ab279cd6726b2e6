''' <summary>
''' Gives each Silicie code-list kind a named public string constant, so callers can refer to a list
''' by name instead of repeating its literal key; the class holds no state and is marked
''' serializable.
''' </summary>
<Serializable()> _
Public Class ListaSilicie

  Public Const TipoAsiento As String = "ADSITIAS"
  Public Const MotivoAnulacion As String = "ADSIMOAN"
  Public Const TipoMovimiento As String = "ADSITIMO"
  Public Const TipoDocumentoIdentificacion As String = "ADSITIDO"
  Public Const ClaveProducto As String = "ADSICLPR"
  Public Const DescripcionUnidadVenta As String = "ADSIDEUN"
  Public Const DiferenciasMenos As String = "ADSIDIME"
  Public Const RegimenFiscal As String = "ADSIREFI"
  Public Const TipoEnvase As String = "ADSITIEN"
  Public Const TipoJustificante As String = "ADSITIJU"
  Public Const TipoOperacion As String = "ADSITIOP"
  Public Const UnidadMedida As String = "ADI0T010"

End Class
