''' <summary>
''' Numeric is 0, so it is the default when no type is set.
''' </summary>
Public Enum CheckFieldType
    Numeric
    [DateTime]
    [Boolean]
    [Char]
    ' Names the item update screens give their numeric entry column (new price, new order point,
    ' number of labels).
    ClientField = Numeric
    Fix = Numeric
    CheckBox = Numeric
    DoubleType = Numeric
    Campo = Numeric
    Int = Numeric
    ' ... and the companies query's number of labels to print.
    MixedNotSaveReserve = Numeric
End Enum
