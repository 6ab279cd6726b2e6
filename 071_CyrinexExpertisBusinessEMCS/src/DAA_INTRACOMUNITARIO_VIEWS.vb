''' <summary>
''' Holds six name strings, one for each part of the Intracomunitario record set, as public fields
''' that any code can read or reassign while running.
''' </summary>
Public Module DAA_INTRACOMUNITARIO_VIEWS
    Public Cabecera As String = "vEmcsF3IntracomunitarioCabecera"
    Public Lineas As String = "vEmcsF3IntracomunitarioLinea"
    Public Empaquetado As String = "vEmcsF3IntracomunitarioEmpaquetado"
    Public Operaciones As String = "vEmcsF3IntracomunitarioOperacion"
    Public Documentos As String = "vEmcsF3IntracomunitarioDocumento"
    Public Transporte As String = "vEmcsF3IntracomunitarioTransporte"

End Module
