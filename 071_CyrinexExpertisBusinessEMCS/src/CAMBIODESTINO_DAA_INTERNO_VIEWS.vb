Option Compare Text

''' <summary>
''' Vistas utilizadas por el proceso de envio de cambio destino del DAA Interno
''' </summary>
''' <remarks></remarks>
Public Module CAMBIODESTINO_DAA_INTERNO_VIEWS
    ''' <summary>
    ''' View names used by the internal DAA change of destination send.
    ''' </summary>
    Public CambioDestino As String = "vEmcsInternoCambioDestino"
    Public Transporte As String = "vEmcsInternoTransporte"
End Module
