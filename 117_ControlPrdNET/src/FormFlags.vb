''' <summary>
''' Flags of an order selection step: Quiet keeps the order number already typed (the finish
''' workflow sets 1 on its steps; the start workflow 0).
''' </summary>
Public Enum FormFlags
    Normal = 0
    Quiet = 1
End Enum
