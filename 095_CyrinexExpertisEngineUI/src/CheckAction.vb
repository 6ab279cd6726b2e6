''' <summary>
''' Check is 0, so it is the default of an unset action.
''' </summary>
Public Enum CheckAction
    Check
    UnChek
End Enum
