''' <summary>
''' Class of a model's movement type (tbBdgModeloTipoMovimiento.ClaseMovimiento): an entry, an exit, or
''' both (the opening stock, loaded apart from the period's movements).
''' </summary>
Public Enum enumBdgClaseMovimiento
    Entrada = 0
    Salida = 1
    AmbosMovimientos = 2
    ' A line entered by hand starts with no class: its movement type gives it one, else validation asks for it.
    cmFinMasivo = -1
End Enum
