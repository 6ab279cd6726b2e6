''' <summary>
''' Numeric is 0, so it is the default when no type is set.
''' </summary>
Public Enum CheckFieldType
    Numeric
    [DateTime]
    [Boolean]
    [Char]
End Enum
