''' <summary>
''' Five categories with implicit values 0 to 4 in declared order.
''' </summary>
Public Enum enumBdgCategoriaProducto
  VinoDOP
  VinoIGP
  VinoVarietal
  VinoSinIGP
  OtrosVino
End Enum
