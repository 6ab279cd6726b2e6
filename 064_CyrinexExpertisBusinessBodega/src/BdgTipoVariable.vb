''' <summary>Kind of an analysis variable (tbBdgVariable.TipoVariable): by value (PorValor, 0: numeric, charted between its Minimo and Maximo; its list values are numbers) or by text (PorTexto: its list values are texts).</summary>
Public Enum BdgTipoVariable
    PorValor = 0
    PorTexto = 1
    ' The names the winery screens (005, 007) give a variable by value.
    Numerica = PorValor
    Numero = PorValor
    Numérico = PorValor
    Numerico = PorValor
End Enum
