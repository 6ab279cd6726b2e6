''' <summary>
''' Flags of the centre selection step: Cuentas (set by the finish workflow) keeps the centre typed
''' and limits the list to the centres where the operator has started orders.
''' </summary>
Public Enum Action
    Inicio = 0
    Cuentas = 1
End Enum
