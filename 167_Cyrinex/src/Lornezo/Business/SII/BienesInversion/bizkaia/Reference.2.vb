' Declares the serializable XML data classes and enumerations that an XmlSerializer-based web
' service client uses to read the per-line and batch-level replies of a records submission, plus
' the completion event arguments for its asynchronous calls. Each batch reply class derives from
' RespuestaComunAltaType, which carries the shared header, CSV, presentation data and send status,
' and adds a RespuestaLinea array whose items report one record's registration status, error code,
' description and duplicate information. The serializer fills these objects from the XML reply
' through their public properties, while the private fields hold the actual state. The event
' argument classes hand the deserialized reply back to a caller once an asynchronous operation
' finishes. With Option Strict Off, implicit narrowing conversions and late binding are allowed in
' this file, so type errors there surface at run time rather than at compile time.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Lornezo.Business.SII.BienesInversion.bizkaia
    
    ''' <summary>
    ''' Result of one submitted line from the RespuestaLinea array of RespuestaLRIMetalicoType. The
    ''' serializer reads and writes only the public properties; the Serializable attribute makes
    ''' binary serialization use the private fields instead. Renaming a property therefore changes
    ''' the XML element name, while renaming a field changes the binary layout. Every element
    ''' belongs to the namespace given in XmlType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaMetalicoType
        
        ''' <summary>
        ''' Backing store for PeriodoLiquidacion; it stays Nothing until the serializer finds that
        ''' element or a caller assigns it.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaMetalicoTypePeriodoLiquidacion
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Private cSVField As String
        
        Private registroDuplicadoField As RegistroDuplicadoType
        
        ''' <summary>
        ''' Has no XmlElement attribute, so the serializer uses the property name as the element
        ''' name; a Nothing value emits no element.
        ''' </summary>
        Public Property PeriodoLiquidacion() As RespuestaMetalicoTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set
                Me.periodoLiquidacionField = value
            End Set
        End Property
        
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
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
        ''' DataType integer makes the serializer treat the value as xs:integer while keeping it as
        ''' a String, so numbers beyond the range of Long still round-trip. A caller must convert
        ''' the text itself before comparing codes numerically.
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
        
        ''' <summary>
        ''' Free text that accompanies CodigoErrorRegistro; both are read together to explain a
        ''' rejected line.
        ''' </summary>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Plain string; the serializer does not check its format, so an empty or missing value
        ''' passes unnoticed.
        ''' </summary>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nested object that the serializer fills only when the reply contains the element; code
        ''' reading it must allow for Nothing.
        ''' </summary>
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' AnonymousType means this class maps to a complex type declared inline under the
    ''' PeriodoLiquidacion element rather than as a named schema type.
    ''' RespuestaBienTypePeriodoLiquidacion has the same two members but is a separate class, so an
    ''' instance of one cannot be assigned to a property typed as the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaMetalicoTypePeriodoLiquidacion
        
        ''' <summary>
        ''' Ejercicio is kept as text, so no numeric range or length is enforced on the client side.
        ''' </summary>
        Private ejercicioField As String
        
        ''' <summary>
        ''' If TipoPeriodoType is an enumeration, text in the reply that matches none of its members
        ''' makes deserialization throw.
        ''' </summary>
        Private periodoField As TipoPeriodoType
        
        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set
                Me.ejercicioField = value
            End Set
        End Property
        
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set
                Me.periodoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Line result for RespuestaLROComunitariasType. It has the same status members as
    ''' RespuestaMetalicoType but identifies the record by invoice and external reference instead of
    ''' by period and counterparty.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaComunitariaType
        
        Private iDFacturaField As IDFacturaComunitariaType
        
        Private refExternaField As String
        
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Private cSVField As String
        
        Private registroDuplicadoField As RegistroDuplicadoType
        
        ''' <summary>
        ''' Uses the same IDFacturaComunitariaType as RespuestaBienType.IDFactura, so a change to
        ''' that type affects both line results.
        ''' </summary>
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Text reference carried with the line; nothing here checks whether it is unique or
        ''' present.
        ''' </summary>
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
        ''' Same xs:integer-as-string mapping as CodigoErrorRegistro in RespuestaMetalicoType.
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
        
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Line result for RespuestaLRBienesInversionType, the reply typed by
    ''' SuministroLRBienesInversionCompletedEventArgs.Result. It is the only line type here that
    ''' combines a period, an invoice identifier and an asset identifier, so a caller matching a
    ''' reply line to its request can use any of the three.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaBienType
        
        Private periodoLiquidacionField As RespuestaBienTypePeriodoLiquidacion
        
        Private iDFacturaField As IDFacturaComunitariaType
        
        ''' <summary>
        ''' Plain string; the serializer applies no pattern or length rule to it.
        ''' </summary>
        Private identificacionBienField As String
        
        Private refExternaField As String
        
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Private cSVField As String
        
        Private registroDuplicadoField As RegistroDuplicadoType
        
        ''' <summary>
        ''' Typed with its own anonymous period class, RespuestaBienTypePeriodoLiquidacion, not with
        ''' the one that RespuestaMetalicoType uses.
        ''' </summary>
        Public Property PeriodoLiquidacion() As RespuestaBienTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set
                Me.periodoLiquidacionField = value
            End Set
        End Property
        
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set
                Me.identificacionBienField = value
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
        ''' Same xs:integer-as-string mapping as the other line result classes; parse it before
        ''' doing arithmetic.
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
        
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Inline period type for RespuestaBienType. Keep its members in step with the schema element
    ''' they map to; the member order here also sets the order in which the serializer writes the
    ''' elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaBienTypePeriodoLiquidacion
        
        Private ejercicioField As String
        
        Private periodoField As TipoPeriodoType
        
        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set
                Me.ejercicioField = value
            End Set
        End Property
        
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set
                Me.periodoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Line result for RespuestaLRFRecibidasType, keyed by an IDFacturaRecibidaType invoice
    ''' identifier.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaRecibidaType
        
        Private iDFacturaField As IDFacturaRecibidaType
        
        Private refExternaField As String
        
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Private cSVField As String
        
        Private registroDuplicadoField As RegistroDuplicadoType
        
        Public Property IDFactura() As IDFacturaRecibidaType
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
        ''' Same xs:integer-as-string mapping as the other line result classes.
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
        
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Line result for RespuestaLRFEmitidasType, keyed by an IDFacturaExpedidaType invoice
    ''' identifier.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaExpedidaType
        
        Private iDFacturaField As IDFacturaExpedidaType
        
        Private refExternaField As String
        
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Private cSVField As String
        
        Private registroDuplicadoField As RegistroDuplicadoType
        
        Public Property IDFactura() As IDFacturaExpedidaType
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
        ''' Same xs:integer-as-string mapping as the other line result classes.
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
        
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                Return Me.registroDuplicadoField
            End Get
            Set
                Me.registroDuplicadoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Base for every batch reply class declared here. The XmlInclude attributes tell the
    ''' serializer about the seven derived reply types. Without them, serializing a derived instance
    ''' through a member typed as this base would throw, and an xsi:type naming a derived type could
    ''' not be deserialized. A new derived reply type needs its own XmlInclude here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLROComunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRIMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRFEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRFRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRAgenciasViajesType))>  _
    Public Class RespuestaComunAltaType
        
        ''' <summary>
        ''' Batch-level CSV, separate from the CSV that each line result holds.
        ''' </summary>
        Private cSVField As String
        
        Private datosPresentacionField As DatosPresentacionType
        
        ''' <summary>
        ''' The Cabecera element takes this class's namespace, while its child elements use the
        ''' SuministroInformacion namespace declared on CabeceraSii.
        ''' </summary>
        Private cabeceraField As CabeceraSii
        
        ''' <summary>
        ''' Status for the whole submission; each line still carries its own EstadoRegistro, so both
        ''' levels need checking.
        ''' </summary>
        Private estadoEnvioField As EstadoEnvioType
        
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set
                Me.cSVField = value
            End Set
        End Property
        
        Public Property DatosPresentacion() As DatosPresentacionType
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
        
        Public Property Cabecera() As CabeceraSii
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
        
        Public Property EstadoEnvio() As EstadoEnvioType
            Get
                Return Me.estadoEnvioField
            End Get
            Set
                Me.estadoEnvioField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Header type shared by the submission side (SuministroInformacion) and the reply side
    ''' (RespuestaComunAltaType), so a change to it affects both the request and the reply XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class CabeceraSii
        
        Private iDVersionSiiField As VersionSiiType
        
        Private titularField As PersonaFisicaJuridicaESType
        
        ''' <summary>
        ''' Holds one of the codes in ClaveTipoComunicacionType. As a value type it always has a
        ''' value, so the serializer writes it even when no caller set it.
        ''' </summary>
        Private tipoComunicacionField As ClaveTipoComunicacionType
        
        Public Property IDVersionSii() As VersionSiiType
            Get
                Return Me.iDVersionSiiField
            End Get
            Set
                Me.iDVersionSiiField = value
            End Set
        End Property
        
        Public Property Titular() As PersonaFisicaJuridicaESType
            Get
                Return Me.titularField
            End Get
            Set
                Me.titularField = value
            End Set
        End Property
        
        Public Property TipoComunicacion() As ClaveTipoComunicacionType
            Get
                Return Me.tipoComunicacionField
            End Get
            Set
                Me.tipoComunicacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Batch reply whose lines are RespuestaOperacionesSegurosType items; the shared header and
    ''' status members come from RespuestaComunAltaType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLROperacionesSegurosType
        Inherits RespuestaComunAltaType
        
        Private respuestaLineaField() As RespuestaOperacionesSegurosType
        
        ''' <summary>
        ''' XmlElement with a name and no array wrapper makes each array item a repeated
        ''' RespuestaLinea sibling element directly under the reply. On read, the serializer builds
        ''' the array from those siblings. A Nothing array writes no elements, and a reply with no
        ''' lines may leave it Nothing rather than empty.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaOperacionesSegurosType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Batch reply whose lines are RespuestaAgenciasViajesType items; the RespuestaLinea mapping
    ''' works as in RespuestaLROperacionesSegurosType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRAgenciasViajesType
        Inherits RespuestaComunAltaType
        
        Private respuestaLineaField() As RespuestaAgenciasViajesType
        
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaAgenciasViajesType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Batch reply whose lines are RespuestaMetalicoType items, each keyed by period and
    ''' counterparty rather than by invoice.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRIMetalicoType
        Inherits RespuestaComunAltaType
        
        Private respuestaLineaField() As RespuestaMetalicoType
        
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaMetalicoType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Batch reply whose lines are RespuestaComunitariaType items.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLROComunitariasType
        Inherits RespuestaComunAltaType
        
        Private respuestaLineaField() As RespuestaComunitariaType
        
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaComunitariaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Batch reply for the asset submission; SuministroLRBienesInversionCompletedEventArgs.Result
    ''' casts the first asynchronous result to this type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRBienesInversionType
        Inherits RespuestaComunAltaType
        
        Private respuestaLineaField() As RespuestaBienType
        
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaBienType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Batch reply whose lines are RespuestaRecibidaType items.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRFRecibidasType
        Inherits RespuestaComunAltaType
        
        Private respuestaLineaField() As RespuestaRecibidaType
        
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaRecibidaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Batch reply whose lines are RespuestaExpedidaType items.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRFEmitidasType
        Inherits RespuestaComunAltaType
        
        Private respuestaLineaField() As RespuestaExpedidaType
        
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
        Public Property RespuestaLinea() As RespuestaExpedidaType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Submission base that carries only the CabeceraSii header.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class SuministroInformacion
        
        Private cabeceraField As CabeceraSii
        
        Public Property Cabecera() As CabeceraSii
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Deregistration request for asset records, inheriting its other members from
    ''' SuministroInformacionBaja. As an anonymous type it maps to the inline type of the root
    ''' element in the SuministroLR namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
    Public Class BajaLRBienesInversion
        Inherits SuministroInformacionBaja
        
        Private registroLRBajaBienesInversionField() As LRBajaBienesInversionType
        
        ''' <summary>
        ''' Each LRBajaBienesInversionType item becomes a repeated RegistroLRBajaBienesInversion
        ''' sibling element with no wrapper; a Nothing array sends no records.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroLRBajaBienesInversion")>  _
        Public Property RegistroLRBajaBienesInversion() As LRBajaBienesInversionType()
            Get
                Return Me.registroLRBajaBienesInversionField
            End Get
            Set
                Me.registroLRBajaBienesInversionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for the asynchronous asset submission. They keep the raw result array
    ''' until Result is read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SuministroLRBienesInversionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Friend so that only code in this assembly creates it; results holds the return values of
        ''' the call in order, and exception and cancelled drive RaiseExceptionIfNecessary.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Result rethrows instead of returning: RaiseExceptionIfNecessary throws a
        ''' TargetInvocationException wrapping Error when the call failed, or an
        ''' InvalidOperationException when it was cancelled. Check Error and Cancelled first to
        ''' avoid catching exceptions.
        ''' </summary>
        Public ReadOnly Property Result() As RespuestaLRBienesInversionType
            Get
                Me.RaiseExceptionIfNecessary
                ' Only slot 0 is read. The cast throws InvalidCastException if that slot holds
                ' another type and returns Nothing if it holds Nothing; an empty array throws
                ' IndexOutOfRangeException.
                Return CType(Me.results(0),RespuestaLRBienesInversionType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Signature that handlers must match to receive AnulacionLRBienesInversionCompletedEventArgs
    ''' when the asynchronous deregistration finishes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub AnulacionLRBienesInversionCompletedEventHandler(ByVal sender As Object, ByVal e As AnulacionLRBienesInversionCompletedEventArgs)
    
    ''' <summary>
    ''' Completion arguments for the asynchronous deregistration call; they work the same way as
    ''' SuministroLRBienesInversionCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AnulacionLRBienesInversionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Throws as described for SuministroLRBienesInversionCompletedEventArgs.Result, then casts
        ''' slot 0 to RespuestaLRBajaBienesInversionType.
        ''' </summary>
        Public ReadOnly Property Result() As RespuestaLRBajaBienesInversionType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RespuestaLRBajaBienesInversionType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Handler signature for the completion of the asynchronous query.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub ConsultaLRBienesInversionCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaLRBienesInversionCompletedEventArgs)
    
    ''' <summary>
    ''' Completion arguments for the asynchronous query call; they follow the same rethrow-then-cast
    ''' pattern.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConsultaLRBienesInversionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns slot 0 as RespuestaConsultaLRBienesInversionType once RaiseExceptionIfNecessary
        ''' has passed.
        ''' </summary>
        Public ReadOnly Property Result() As RespuestaConsultaLRBienesInversionType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RespuestaConsultaLRBienesInversionType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' With no XmlEnum attributes, each member is written and read as the exact text of its name.
    ''' Text outside this set makes deserialization fail, so a new schema code needs a new member
    ''' here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Enum CausaExencionType
        
        E1
        
        E2
        
        E3
        
        E4
        
        E5
        
        E6
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Enum ClaveOperacionType
        
        ''' <summary>
        ''' The order of the members sets their numeric values, so moving one changes any stored
        ''' integer value.
        ''' </summary>
        A
        
        B
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Enum ClaveTipoComunicacionType
        
        A0
        
        A1
        
        A4
        
        A5
        
        A6
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Enum ClaveTipoFacturaType
        
        F1
        
        F2
        
        R1
        
        R2
        
        R3
        
        R4
        
        R5
        
        F3
        
        F4
        
        F5
        
        F6
        
        LC
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Enum ClaveTipoRectificativaType
        
        S
        
        I
        
        ''' <summary>
        ''' XmlEnum maps this member to a single space in the XML, because a space cannot be a VB
        ''' identifier; Item is only the name used in code.
        ''' </summary>
        <System.Xml.Serialization.XmlEnumAttribute(" ")>  _
        Item
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Enum CompletaSinDestinatarioType
        
        S
        
        N
    End Enum
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Enum CountryMiembroType
        
        DE
        
        AT
        
        BE
        
        BG
        
        CZ
        
        CY
        
        HR
        
        DK
        
        SK
        
        SI
        
        EE
        
        FI
        
        FR
        
        GR
        
        HU
        
        IE
        
        IT
        
        LV
        
        LT
        
        LU
        
        MT
        
        NL
        
        PL
        
        PT
        
        GB
        
        RO
        
        SE
    End Enum
    
End Namespace
