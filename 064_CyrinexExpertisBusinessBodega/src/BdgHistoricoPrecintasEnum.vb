''' <summary>
''' The explicit numbers keep each state at 0, 1 or 2 even if members are reordered.
''' </summary>
Public Enum BdgHistoricoPrecintasEnum
  NoCreada = 0
  Creada = 1
  Presentada = 2
End Enum
