''' <summary>
''' Two integer-backed actions: Validar is 0 and Evaluar is 1.
''' </summary>
Public Enum enumAccion As Integer
    Validar = 0
    Evaluar = 1
End Enum
