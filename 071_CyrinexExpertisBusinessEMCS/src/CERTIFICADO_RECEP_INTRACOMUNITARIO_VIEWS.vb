' Holds the name of the database view that is read for intra-community reception certificate
' headers.
Option Compare Text

Public Module CERTIFICADO_RECEP_INTRACOMUNITARIO_VIEWS
    Public Cabecera As String = "vEmcsF3CertRecepcionIntracomunitarioCabecera"


End Module
