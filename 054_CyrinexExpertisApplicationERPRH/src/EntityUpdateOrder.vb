''' <summary>
''' The order in which the employee file's data (054 MntoFichaTrabajador: the employee, its
''' contracts, its photo) is written: a record's children after it (ToChild, the engine's
''' UpdateOrder of a child, one more than its parent's).
''' </summary>
Friend Enum EntityUpdateOrder
    ToChild = 1
End Enum
