' Holds the values of two query filters, and of the invoice identifier that one of them nests, for
' XML serialization. The XmlSerializer attributes tie each class to a schema namespace.
' LRFiltroInmueblesAdicionalesType wraps one IDFacturaExpedidaBCType. That type in turn holds an
' issuer block carrying the NIF, plus the invoice number and the issue date as plain strings.
' LRFiltroPagosType pairs a received-invoice identifier with an optional pagination key, which is
' gated by a Specified flag. No class validates anything: every setter stores what it is given.
Option Compare Text

Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports System.Web.Services.Protocols

Namespace OpTrascendenciaTributaria.bizkaia
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroInmueblesAdicionalesType
        
        ''' <summary>
        ''' Query filter that selects additional properties by one issued-invoice identifier. The
        ''' filter lives in the ConsultaLR namespace, while IDFacturaExpedidaBCType uses
        ''' SuministroInformacion.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType
        
        ''' <summary>
        ''' The getter returns the stored reference itself, so changing that object after assigning
        ''' it changes what gets serialized.
        ''' </summary>
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaExpedidaBCType
        
        ''' <summary>
        ''' Same as IDFacturaExpedidaType but without NumSerieFacturaEmisorResumenFin.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaExpedidaBCTypeIDEmisorFactura
        
        ''' <summary>
        ''' The invoice number and series are kept as a raw String with no trimming or length check,
        ''' so the caller must meet any format the schema demands.
        ''' </summary>
        Private numSerieFacturaEmisorField As String
        
        ''' <summary>
        ''' The date is a String, not a Date, so the serializer writes the text exactly as supplied
        ''' and the caller picks its format.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String
        
        ''' <summary>
        ''' Left as Nothing, the issuer block is dropped from the XML, because the serializer skips
        ''' null members that are not marked nullable.
        ''' </summary>
        Public Property IDEmisorFactura() As IDFacturaExpedidaBCTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set
                Me.iDEmisorFacturaField = value
            End Set
        End Property
        
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property
        
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaExpedidaBCTypeIDEmisorFactura
        
        ''' <summary>
        ''' Anonymous nested type, serialized inside IDEmisorFactura.
        ''' </summary>
        Private nIFField As String
        
        ''' <summary>
        ''' NIF is the issuer block's only member, so setting it is all it takes to fill the block.
        ''' </summary>
        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set
                Me.nIFField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroPagosType
        
        ''' <summary>
        ''' Payment query filter keyed by one received invoice.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType
        
        ''' <summary>
        ''' A Double cannot be null and 0 is a valid value, so only ClavePaginacionSpecified decides
        ''' whether the key is sent. Set it True together with the value.
        ''' </summary>
        Private clavePaginacionField As Double
        
        ''' <summary>
        ''' This is the backing flag for ClavePaginacionSpecified, and it starts False, so a new
        ''' filter sends no pagination key until the flag is set.
        ''' </summary>
        Private clavePaginacionFieldSpecified As Boolean
        
        ''' <summary>
        ''' The received-invoice identifier is stored by reference as given; left as Nothing, it is
        ''' omitted from the XML.
        ''' </summary>
        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' For example, ClavePaginacion = 0 with the flag left False sends no element, while the
        ''' same 0 with the flag True sends the element holding 0.
        ''' </summary>
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Left False, the request carries no ClavePaginacion element at all, whatever
        ''' ClavePaginacion holds.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClavePaginacionSpecified() As Boolean
            Get
                ' The serializer finds this flag by the name pattern of member plus Specified, and
                ' XmlIgnore keeps the flag itself out of the XML.
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set
                ' Neither this setter nor the ClavePaginacion setter touches the other field, so a
                ' filter can hold a value whose flag is still False.
                Me.clavePaginacionFieldSpecified = value
            End Set
        End Property
    End Class
End Namespace
