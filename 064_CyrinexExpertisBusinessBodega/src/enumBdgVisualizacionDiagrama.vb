''' <summary>What the deposits' diagram shows of each deposit: its name, its wines' variables as bars
''' or bubbles, or the variables' values.</summary>
Public Enum enumBdgVisualizacionDiagrama
    Nominal = 0
    Barras = 1
    Burbujas = 2
    Variables = 3
End Enum
