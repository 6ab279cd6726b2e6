''' <summary>
''' Seven destinations with implicit values 0 to 6 in declared order.
''' </summary>
Public Enum enumBdgDestinoProducto
  VinificacionDeclarante
  EntregadoCooperativa
  VentaVinificador
  ConsumoFresco
  Pasificado
  Zumo
  MostoConcentrado
End Enum
