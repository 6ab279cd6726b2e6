''' <summary>
''' Error codes for EDI header and line data checks; zero means no error.
''' </summary>
Public Enum TipoErrorDatosEDICabacera As Integer
    NoError = 0
    Consignatario = 1
    Receptor = 2
    Grupo = 3
End Enum

Public Enum TipoErrorDatosEDILineas As Integer
    NoError = 0
    ArticuloCliente = 1
    FaltaRefEAN = 2
    ArticuloPedido = 3
End Enum
