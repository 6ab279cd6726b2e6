''' <summary>Which deposits the wine cost queries list: those holding wine, the empty ones, or all.</summary>
Public Enum enumConVino
    ConVino = 0
    SinVino = 1
    Todos = 2
End Enum
