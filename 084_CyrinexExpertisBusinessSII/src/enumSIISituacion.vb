''' <summary>
''' Situation of a record in the SII as the screens filter it: valid (active, communication
''' sent) or erroneous (cancelled, communication rejected). Names callers use for one situation
''' share its value.
''' </summary>
Public Enum enumSIISituacion
    Erroneo = 0
    Cancelado = 0
    COMUNICACIONESRECHAZADAS = 0
    Valido = 1
    Activo = 1
    COMUNICACIONESENVIADAS = 1
End Enum
