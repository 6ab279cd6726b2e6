' Holds the XML-bound object model for responses whose top-level element is read into
' RespuestaComunBajaType or one of its derived classes. It also holds the per-line result records
' and the header and submission details those responses carry. An XmlSerializer built for the base
' class can also produce any derived class listed in its XmlInclude attributes, chosen by the
' xsi:type in the document. Each derived class adds only a RespuestaLinea array of one line-record
' type. Every class is a plain set of properties over private fields, with no logic, validation or
' shared state, so the XML shape comes entirely from the attributes, namespaces and member order.
Option Compare Text

Imports System
Imports System.Xml
Imports System.Xml.Serialization

Namespace BienesInversion.gipuzkoa

#Region "RespuestasLineaBaja"

''' <summary>
''' Result record for one line, collected in RespuestaLRBajaOComunitariasType.RespuestaLinea.
''' XmlSerializer writes its properties as child elements in declaration order, qualified with the
''' RespuestaSuministro namespace given here, so reordering the properties changes the element order
''' of serialized output. Properties left as Nothing are omitted rather than written as empty
''' elements, and DebuggerStepThrough makes the debugger step over these accessors.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RespuestaComunitariaBajaType
    
    ''' <summary>
    ''' Identifies which submitted line this result refers to. Its type is the main difference
    ''' between the line-result classes in this file; here it is IDFacturaComunitariaType.
    ''' </summary>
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
    
    ''' <summary>
    ''' RefExterna is a free String with no checks, and it stays Nothing when its element is absent
    ''' from the XML, so callers reading it must allow for that.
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
    ''' DataType integer maps the element to xs:integer while the value stays a String, so no
    ''' numeric conversion happens here. Callers must parse it themselves before comparing it as a
    ''' number.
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

''' <summary>
''' Same six members as RespuestaComunitariaBajaType, except that IDFactura uses
''' IDFacturaRecibidaNombreBCType. It is the element type of
''' RespuestaLRBajaFRecibidasType.RespuestaLinea.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RespuestaRecibidaBajaType
    
    Private iDFacturaField As IDFacturaRecibidaNombreBCType
    
    Private refExternaField As String
    
    Private estadoRegistroField As EstadoRegistroType
    
    Private codigoErrorRegistroField As String
    
    Private descripcionErrorRegistroField As String
    
    Private cSVField As String
    
    Public Property IDFactura() As IDFacturaRecibidaNombreBCType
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

''' <summary>
''' Same members again, with IDFactura typed IDFacturaExpedidaType. RespuestaLRBajaFEmitidasType
''' collects these as its RespuestaLinea entries.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RespuestaExpedidaBajaType
    
    Private iDFacturaField As IDFacturaExpedidaType
    
    Private refExternaField As String
    
    Private estadoRegistroField As EstadoRegistroType
    
    Private codigoErrorRegistroField As String
    
    Private descripcionErrorRegistroField As String
    
    Private cSVField As String
    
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

''' <summary>
''' Line result for RespuestaLRBajaFRecibidasPagosType. Unlike the other line records above, it has
''' no RefExterna or CSV, so a serialized line holds only IDFactura, EstadoRegistro and the two
''' error fields.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RespuestaRecibidaPagoType
    
    Private iDFacturaField As IDFacturaRecibidaNombreBCType
    
    Private estadoRegistroField As EstadoRegistroType
    
    Private codigoErrorRegistroField As String
    
    Private descripcionErrorRegistroField As String
    
    Public Property IDFactura() As IDFacturaRecibidaNombreBCType
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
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
    
End Class
#End Region

#Region "RespuestaLRBajaBienesInversiones"
''' <summary>
''' Common part of every response type listed in the XmlInclude attributes. These attributes let an
''' XmlSerializer created for this base type read or write any of the derived classes, identified by
''' xsi:type. A new derived response class has to be added here as well, or the serializer for the
''' base type throws when it meets that class.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFEmitidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaOperacionesSegurosType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFRecibidasPagosType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFRecibidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaBienesInversionType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaOComunitariasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaIMetalicoType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaAgenciasViajesType)),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RespuestaComunBajaType
    
    ''' <summary>
    ''' Response-level CSV, a separate element from the CSV values held on the individual line
    ''' records.
    ''' </summary>
    Private cSVField As String
    
    Private datosPresentacionField As DatosPresentacionType
    
    Private cabeceraField As CabeceraSiiBaja
    
    Private estadoEnvioField As EstadoEnvioType
    
    ''' <summary>
    ''' When serialized, these four base members are written before the RespuestaLinea elements of
    ''' any derived class, because XmlSerializer emits base-class members first.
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
    ''' DatosPresentacionType and CabeceraSiiBaja declare the SuministroInformacion namespace. Their
    ''' child elements are therefore qualified with it, even though the DatosPresentacion and
    ''' Cabecera elements themselves take this class's RespuestaSuministro namespace.
    ''' </summary>
    Public Property DatosPresentacion() As DatosPresentacionType
        Get
            Return Me.datosPresentacionField
        End Get
        Set
            Me.datosPresentacionField = value
        End Set
    End Property
    
    Public Property Cabecera() As CabeceraSiiBaja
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
''' Response variant whose RespuestaLinea entries are RespuestaMetalicoBajaType records; it adds
''' nothing else to the base class.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RespuestaLRBajaIMetalicoType
    Inherits RespuestaComunBajaType
    
    Private respuestaLineaField() As RespuestaMetalicoBajaType
    
    ''' <summary>
    ''' XmlElement on an array flattens it: each item is a sibling RespuestaLinea element directly
    ''' under the response, with no wrapper element, and items keep document order. A response with
    ''' three such elements therefore yields a three-item array. The same mapping applies in every
    ''' derived response class below.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
    Public Property RespuestaLinea() As RespuestaMetalicoBajaType()
        Get
            Return Me.respuestaLineaField
        End Get
        Set
            Me.respuestaLineaField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RespuestaLRBajaOComunitariasType
    Inherits RespuestaComunBajaType
    
    ''' <summary>
    ''' One RespuestaComunitariaBajaType per RespuestaLinea element.
    ''' </summary>
    Private respuestaLineaField() As RespuestaComunitariaBajaType
    
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
    Public Property RespuestaLinea() As RespuestaComunitariaBajaType()
        Get
            Return Me.respuestaLineaField
        End Get
        Set
            Me.respuestaLineaField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RespuestaLRBajaFRecibidasType
    Inherits RespuestaComunBajaType
    
    ''' <summary>
    ''' One RespuestaRecibidaBajaType per RespuestaLinea element.
    ''' </summary>
    Private respuestaLineaField() As RespuestaRecibidaBajaType
    
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
    Public Property RespuestaLinea() As RespuestaRecibidaBajaType()
        Get
            Return Me.respuestaLineaField
        End Get
        Set
            Me.respuestaLineaField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RespuestaLRBajaFEmitidasType
    Inherits RespuestaComunBajaType
    
    ''' <summary>
    ''' One RespuestaExpedidaBajaType per RespuestaLinea element.
    ''' </summary>
    Private respuestaLineaField() As RespuestaExpedidaBajaType
    
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
    Public Property RespuestaLinea() As RespuestaExpedidaBajaType()
        Get
            Return Me.respuestaLineaField
        End Get
        Set
            Me.respuestaLineaField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RespuestaLRBajaFRecibidasPagosType
    Inherits RespuestaComunBajaType
    
    ''' <summary>
    ''' One RespuestaRecibidaPagoType per RespuestaLinea element, so these lines carry no RefExterna
    ''' or CSV.
    ''' </summary>
    Private respuestaLineaField() As RespuestaRecibidaPagoType
    
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
    Public Property RespuestaLinea() As RespuestaRecibidaPagoType()
        Get
            Return Me.respuestaLineaField
        End Get
        Set
            Me.respuestaLineaField = value
        End Set
    End Property
End Class
#End Region


#Region "DatosPresentacion"

''' <summary>
''' Both values are kept as plain strings. TimestampPresentacion is not parsed into a date, and its
''' format is whatever the XML carried.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class DatosPresentacionType
    
    Private nIFPresentadorField As String
    
    Private timestampPresentacionField As String
    
    Public Property NIFPresentador() As String
        Get
            Return Me.nIFPresentadorField
        End Get
        Set
            Me.nIFPresentadorField = value
        End Set
    End Property
    
    Public Property TimestampPresentacion() As String
        Get
            Return Me.timestampPresentacionField
        End Get
        Set
            Me.timestampPresentacionField = value
        End Set
    End Property
    
End Class
#End Region

#Region "CabeceraBaja"

''' <summary>
''' Header type shared by RespuestaComunBajaType.Cabecera and SuministroInformacionBaja.Cabecera, so
''' the same object can be assigned to both without conversion.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class CabeceraSiiBaja
    
    ''' <summary>
    ''' IDVersionSii and Titular are written in this order under the SuministroInformacion
    ''' namespace.
    ''' </summary>
    Private iDVersionSiiField As VersionSiiType
    
    Private titularField As PersonaFisicaJuridicaESType
    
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
    
End Class

''' <summary>
''' NombreRazon, NIFRepresentante and NIF are strings with no format checks, written in that element
''' order. A Nothing value, for example an unset NIFRepresentante, simply produces no element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class PersonaFisicaJuridicaESType
    
    Private nombreRazonField As String
    
    Private nIFRepresentanteField As String
    
    Private nIFField As String
    
    Public Property NombreRazon() As String
        Get
            Return Me.nombreRazonField
        End Get
        Set
            Me.nombreRazonField = value
        End Set
    End Property
    
    Public Property NIFRepresentante() As String
        Get
            Return Me.nIFRepresentanteField
        End Get
        Set
            Me.nIFRepresentanteField = value
        End Set
    End Property
    
    Public Property NIF() As String
        Get
            Return Me.nIFField
        End Get
        Set
            Me.nIFField = value
        End Set
    End Property
    
End Class

''' <summary>
''' Wrapper holding only the Cabecera header, in the SuministroInformacion namespace like its header
''' class.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class SuministroInformacionBaja
    
    Private cabeceraField As CabeceraSiiBaja
    
    Public Property Cabecera() As CabeceraSiiBaja
        Get
            Return Me.cabeceraField
        End Get
        Set
            Me.cabeceraField = value
        End Set
    End Property
    
End Class

#End Region

End Namespace
