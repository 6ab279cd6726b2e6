Partial Public Class DcmMaestroDocumento

    ''' <summary>
    ''' The state of a document's annotation (DataAddDocComplete.Estado, the document's Estado):
    ''' 029's electronic invoices are added with none.
    ''' </summary>
    Public Enum EstadoAnotacion
        Ninguna = 0
    End Enum

End Class
