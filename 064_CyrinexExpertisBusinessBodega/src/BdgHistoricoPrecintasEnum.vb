''' <summary>
''' Three states of precintas with fixed values 0, 1 and 2.
''' </summary>
Public Enum BdgHistoricoPrecintasEnum
  NoEstadoPrecintas = 0
  EstadoPrecintasNoPresentadas = 1
  EstadoPrecintasPresentadas = 2
End Enum
