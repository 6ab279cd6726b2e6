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
End Enum
