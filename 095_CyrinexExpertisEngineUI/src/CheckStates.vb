''' <summary>
''' Values are fixed at 0 and 1, so converting to Integer gives a flag.
''' </summary>
Public Enum CheckStates
    UnChecked = 0
    Checked = 1
    ' The purchase order printing's spelling of Checked.
    Cheked = Checked
End Enum
