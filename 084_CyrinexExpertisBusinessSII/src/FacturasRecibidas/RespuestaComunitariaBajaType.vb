' Holds one record of a service response for XmlSerializer to fill in. The class maps its six
' public properties to XML elements in the response schema namespace. Each property only reads or
' writes its private backing field, with no checks. Values arrive by deserialization or by direct
' assignment, and nothing here validates, converts or links them to other objects.
Imports System.Web.Services
Imports System.Xml.Serialization

Namespace FacturasRecibidas
    ''' <summary>
    ''' The XmlType namespace makes XmlSerializer read and write this type's child elements only in
    ''' that namespace. In a document that uses another namespace, the elements go unmatched and
    ''' every property stays at its default.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.SerializableAttribute()>  _
    Public Class RespuestaComunitariaBajaType

        Private iDFacturaField As IDFacturaComunitariaType

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set
                Me.refExternaField = value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' DataType integer maps this String to the schema's xs:integer type, but the .NET value
        ''' stays text. Callers compare or parse the code themselves, and a missing element leaves
        ''' it Nothing rather than zero.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set
                Me.descripcionErrorRegistroField = value
            End Set
        End Property

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
    End Class
End Namespace
