''' <summary>
''' State of a record sent to the SII as the program's queries filter it (tbSIIControlEnvioLinea.EstadoRegistro
''' holds the agency's EstadoRegistroType): Activo is a record the agency accepted and keeps; any other value is
''' a record it refused or accepted with errors.
''' </summary>
Public Enum enumSIIEstadoRegistro
    Activo = 0
    AceptadoConErrores = 1
    Incorrecto = 2
End Enum
