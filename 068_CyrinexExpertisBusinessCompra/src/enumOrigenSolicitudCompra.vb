''' <summary>
''' Values are implicit from 0, so reordering members changes their numbers.
''' </summary>
Public Enum enumOrigenSolicitudCompra
    Mantenimiento
    ObraMaterial
    ObraTrabajo
    Planificacion
End Enum
