' Holds the pagination key for a client-side invoice query: the issuer identity, the invoice
' series number and issue date, and the client party. Each property is a plain get/set over a
' private backing field, so values pass unchanged between callers and XmlSerializer, which maps
' them to elements in the SuministroInformacion schema namespace.
Namespace FacturasRecibidas.gipuzkoa
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
Partial Public Class ClavePaginacionClienteType

    ''' <summary>
    ''' Nested issuer identity object; if left Nothing, its element is omitted on serialization.
    ''' </summary>
    Private iDEmisorFacturaField As ClavePaginacionClienteTypeIDEmisorFactura

    Private numSerieFacturaEmisorField As String

    ''' <summary>
    ''' Kept as text, so the serializer writes it exactly as given; no date parsing or format check
    ''' happens here.
    ''' </summary>
    Private fechaExpedicionFacturaEmisorField As String

    Private clienteField As PersonaFisicaJuridicaUnicaESType

    Public Property IDEmisorFactura() As ClavePaginacionClienteTypeIDEmisorFactura
        Get
            Return Me.iDEmisorFacturaField
        End Get
        Set(ByVal value As ClavePaginacionClienteTypeIDEmisorFactura)
            Me.iDEmisorFacturaField = value
        End Set
    End Property

    Public Property NumSerieFacturaEmisor() As String
        Get
            Return Me.numSerieFacturaEmisorField
        End Get
        Set(ByVal value As String)
            Me.numSerieFacturaEmisorField = value
        End Set
    End Property

    Public Property FechaExpedicionFacturaEmisor() As String
        Get
            Return Me.fechaExpedicionFacturaEmisorField
        End Get
        Set(ByVal value As String)
            Me.fechaExpedicionFacturaEmisorField = value
        End Set
    End Property

    Public Property Cliente() As PersonaFisicaJuridicaUnicaESType
        Get
            Return Me.clienteField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
            Me.clienteField = value
        End Set
    End Property

End Class
End Namespace
