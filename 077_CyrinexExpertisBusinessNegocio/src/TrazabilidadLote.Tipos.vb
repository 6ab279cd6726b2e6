Partial Public Class TrazabilidadLote

    ''' <summary>
    ''' Movement types (IDTipoMovimiento) that the traceability follows back to their document:
    ''' a purchase (3) and an opening (4), as the tasks of this class describe them.
    ''' </summary>
    Public Enum enumTipoMovimiento
        Compra = 3
        Apertura = 4
    End Enum

End Class
