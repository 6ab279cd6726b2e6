' Holds the view names used for intra-community DAA destination changes and transport.
Option Compare Text

Public Module CAMBIODESTINO_DAA_INTRACOMUNITARIO_VIEWS
    Public CambioDestino As String = "vEmcsF3IntracomunitarioCambioDestino"
    Public Transporte As String = "vEmcsF3IntracomunitarioTransporte"
End Module
