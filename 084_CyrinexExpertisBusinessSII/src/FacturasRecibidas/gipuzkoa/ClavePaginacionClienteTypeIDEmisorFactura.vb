' Carries the name and tax identifier of an invoice issuer for the pagination key in
' ClavePaginacionClienteType. The anonymous-type mapping ties it to an inline schema definition
' rather than to a named type.
Namespace FacturasRecibidas.gipuzkoa
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
Partial Public Class ClavePaginacionClienteTypeIDEmisorFactura

    Private nombreRazonField As String

    ''' <summary>
    ''' Stored and serialized as raw text; no check of the identifier happens here.
    ''' </summary>
    Private nIFField As String

    Public Property NombreRazon() As String
        Get
            Return Me.nombreRazonField
        End Get
        Set(ByVal value As String)
            Me.nombreRazonField = value
        End Set
    End Property

    Public Property NIF() As String
        Get
            Return Me.nIFField
        End Get
        Set(ByVal value As String)
            Me.nIFField = value
        End Set
    End Property

End Class
End Namespace
