''' <summary>
''' Each member has a fixed number, so any code that keeps or compares the integer form depends on
''' these numbers not changing.
''' </summary>
Public Enum enumTipoCampo
    TipoString = 0
    TipoInt = 1
    TipoDouble = 2
    TipoBit = 3
    TipoFecha = 4
    TipoText = 5
    TipoGuid = 6
    TipoImage = 7
    TipoNVarchar = 8
    TipoNText = 9
    ' The names the import's code uses for the same types.
    TipoInteger = TipoInt
    TipoNumeric = TipoDouble
    TipoDate = TipoFecha
    TipoNCadena = TipoNVarchar
    ' ... and the import screen's names (181), after the column types of the grid.
    [Boolean] = TipoBit
    [DateTime] = TipoFecha
    [Decimal] = TipoDouble
    Int32 = TipoInt
End Enum
