' Exposes one shared, writable string field, Cabecera, holding a view name.
Option Compare Text

Module CERTIFICADO_RECEP_INTERNO_VIEWS
    Public Cabecera As String = "vEmcsCertRecepcionInternoCabecera"

End Module
