''' <summary>
''' Check is 0, so it is the default of an unset action.
''' </summary>
Public Enum CheckAction
    Check
    UnChek
    ' The vintages' article copy query's (005) names for a check-all's and an uncheck-all's.
    CheckAll = Check
    UnCheckAll = UnChek
End Enum
