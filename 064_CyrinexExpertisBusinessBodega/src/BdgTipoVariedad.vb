''' <summary>Grape type of a variety (tbBdgVariedad.TipoVariedad): red (Tinta) or white (Blanca); the harvests' yields and tariffs go by it (the T and B columns).</summary>
Public Enum BdgTipoVariedad
    Tinta = 0
    Blanca = 1
End Enum
