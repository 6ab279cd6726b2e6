''' <summary>
''' Values are implicit from 0, so reordering members changes their numbers.
''' </summary>
Public Enum enumOrigenSolicitudCompra
    Mantenimiento
    ObraMaterial
    ObraTrabajo
    Planificacion
    ' The request process also names maintenance work orders OT and site works Proyecto
    ' (material) or Presupuesto (work).
    OT = Mantenimiento
    Proyecto = ObraMaterial
    Presupuesto = ObraTrabajo
End Enum
