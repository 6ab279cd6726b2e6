' Declares classes that XmlSerializer maps to the XML for submitting payment entries against
' invoices and for the records that queries return. A submission is a SuministroLRCobrosEmitidas
' root holding RegistroLRCobros entries. Each entry joins an invoice key (issuer NIF, series
' number, issue date) to a list of DatosPagoCobroType lines. A query record pairs one data object
' with DatosPresentacion2Type and, for some kinds, an EstadoFactura2Type status. Every property
' only wraps its field, so element names and namespaces come from the attributes. Dates and
' amounts stay as text that the caller must format.
Option Compare Text
Option Strict On
Option Explicit On

Imports System.Xml.Serialization
Imports System

Namespace CobrosEmitidos.araba
    
''' <summary>
''' Root element of a submission. AnonymousType means the schema gives it no named type, so it only
''' serves as the content of the element named where the service method declares its parameter.
''' Members inherited from SuministroInformacionCobrosPagos are written before RegistroLRCobros.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
Public Class SuministroLRCobrosEmitidas
    Inherits SuministroInformacionCobrosPagos
    
    Private registroLRCobrosField() As LRCobrosEmitidasType
    
    ''' <summary>
    ''' XmlElement on an array writes no wrapper element. Three entries produce three sibling
    ''' RegistroLRCobros elements directly under the root, and Nothing or an empty array produces
    ''' none.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("RegistroLRCobros")>  _
    Public Property RegistroLRCobros() As LRCobrosEmitidasType()
        Get
            Return Me.registroLRCobrosField
        End Get
        Set
            Me.registroLRCobrosField = value
        End Set
    End Property
End Class

''' <summary>
''' One invoice's entry in a submission: the key that identifies the invoice and the payment lines
''' reported against it.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
Public Class LRCobrosEmitidasType
    
    ''' <summary>
    ''' Written as the IDFactura element ahead of the Cobros wrapper.
    ''' </summary>
    Private iDFacturaField As IDFacturaExpedidaBCType
    
    Private cobrosField() As DatosPagoCobroType
    
    Public Property IDFactura() As IDFacturaExpedidaBCType
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
        End Set
    End Property
    
    ''' <summary>
    ''' XmlArrayItem makes a Cobros wrapper element that holds one Cobro element per array item. The
    ''' items go into the SuministroInformacion namespace, while the wrapper stays in this class's
    ''' namespace. Because IsNullable is False, a Nothing item is left out rather than written as a
    ''' nil element, and a Nothing array omits the wrapper too.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("Cobro", [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd", IsNullable:=false)>  _
    Public Property Cobros() As DatosPagoCobroType()
        Get
            Return Me.cobrosField
        End Get
        Set
            Me.cobrosField = value
        End Set
    End Property
End Class

''' <summary>
''' Invoice key used by submissions: issuer, series/number text and issue date. Nothing here checks
''' or normalises the values, so any mismatch with the stored invoice is sent exactly as given.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
Public Class IDFacturaExpedidaBCType
    
    Private iDEmisorFacturaField As IDFacturaExpedidaBCTypeIDEmisorFactura
    
    Private numSerieFacturaEmisorField As String
    
    ''' <summary>
    ''' Kept as a string, so the date reaches the XML as exactly the text the caller set. A DateTime
    ''' would instead be written in the serializer's own format.
    ''' </summary>
    Private fechaExpedicionFacturaEmisorField As String
    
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

''' <summary>
''' Nested wrapper for the issuer. It serializes as an IDEmisorFactura element whose only child is
''' NIF, and the AnonymousType flag ties it to that element rather than to a reusable schema type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
Public Class IDFacturaExpedidaBCTypeIDEmisorFactura
    
    Private nIFField As String
    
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
''' Query result for one payment: the payment data plus the presentation details returned with it.
''' Its shape matches RegistroRespuestaConsultaCobrosType, and only the element name, DatosPago
''' versus DatosCobro, tells the two apart in XML.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
Public Class RegistroRespuestaConsultaPagosType
    
    Private datosPagoField As DatosPagoCobroType
    
    Private datosPresentacionField As DatosPresentacion2Type
    
    Public Property DatosPago() As DatosPagoCobroType
        Get
            Return Me.datosPagoField
        End Get
        Set
            Me.datosPagoField = value
        End Set
    End Property
    
    Public Property DatosPresentacion() As DatosPresentacion2Type
        Get
            Return Me.datosPresentacionField
        End Get
        Set
            Me.datosPresentacionField = value
        End Set
    End Property
End Class

''' <summary>
''' A single payment line. It is used inside LRCobrosEmitidasType.Cobros and as DatosPago or
''' DatosCobro in query records.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
Public Class DatosPagoCobroType
    
    Private fechaField As String
    
    ''' <summary>
    ''' Amount as text. "125.50" is written and read back unchanged, but a comma separator or extra
    ''' decimals would pass through just as untouched, so the caller must produce the schema's
    ''' number format.
    ''' </summary>
    Private importeField As String
    
    Private medioField As MedioPagoType
    
    ''' <summary>
    ''' Text that accompanies Medio; nothing in this class ties the two values together.
    ''' </summary>
    Private cuenta_O_MedioField As String
    
    Public Property Fecha() As String
        Get
            Return Me.fechaField
        End Get
        Set
            Me.fechaField = value
        End Set
    End Property
    
    Public Property Importe() As String
        Get
            Return Me.importeField
        End Get
        Set
            Me.importeField = value
        End Set
    End Property
    
    Public Property Medio() As MedioPagoType
        Get
            Return Me.medioField
        End Get
        Set
            Me.medioField = value
        End Set
    End Property
    
    Public Property Cuenta_O_Medio() As String
        Get
            Return Me.cuenta_O_MedioField
        End Get
        Set
            Me.cuenta_O_MedioField = value
        End Set
    End Property
End Class

''' <summary>
''' Presentation details carried alongside query data: presenter NIF, submission timestamp and the
''' CSV value, each kept as the text the response contained.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
Public Class DatosPresentacion2Type
    
    Private nIFPresentadorField As String
    
    Private timestampPresentacionField As String
    
    Private cSVField As String
    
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
''' Query result for an additional-property record: a DatosInmuebleType plus its presentation
''' details, laid out like the payment records.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
Public Class RegistroRespuestaConsultaInmueblesAdicionalesType
    
    ''' <summary>
    ''' Despite the plural element name, it holds a single DatosInmuebleType, so one record carries
    ''' one property.
    ''' </summary>
    Private datosInmueblesAdicionalesField As DatosInmuebleType
    
    Private datosPresentacionField As DatosPresentacion2Type
    
    Public Property DatosInmueblesAdicionales() As DatosInmuebleType
        Get
            Return Me.datosInmueblesAdicionalesField
        End Get
        Set
            Me.datosInmueblesAdicionalesField = value
        End Set
    End Property
    
    Public Property DatosPresentacion() As DatosPresentacion2Type
        Get
            Return Me.datosPresentacionField
        End Get
        Set
            Me.datosPresentacionField = value
        End Set
    End Property
End Class

''' <summary>
''' The cadastral reference is plain text with no length or format check here.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
Public Class DatosInmuebleType
    
    Private situacionInmuebleField As SituacionInmuebleType
    
    Private referenciaCatastralField As String
    
    Public Property SituacionInmueble() As SituacionInmuebleType
        Get
            Return Me.situacionInmuebleField
        End Get
        Set
            Me.situacionInmuebleField = value
        End Set
    End Property
    
    Public Property ReferenciaCatastral() As String
        Get
            Return Me.referenciaCatastralField
        End Get
        Set
            Me.referenciaCatastralField = value
        End Set
    End Property
End Class

''' <summary>
''' Query result for one collection. It has the same layout as RegistroRespuestaConsultaPagosType,
''' but the data sits under DatosCobro.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
Public Class RegistroRespuestaConsultaCobrosType
    
    Private datosCobroField As DatosPagoCobroType
    
    Private datosPresentacionField As DatosPresentacion2Type
    
    Public Property DatosCobro() As DatosPagoCobroType
        Get
            Return Me.datosCobroField
        End Get
        Set
            Me.datosCobroField = value
        End Set
    End Property
    
    Public Property DatosPresentacion() As DatosPresentacion2Type
        Get
            Return Me.datosPresentacionField
        End Get
        Set
            Me.datosPresentacionField = value
        End Set
    End Property
End Class

''' <summary>
''' Insurance operation data returned by a query: counterpart, operation key, total amount and
''' EntidadSucedida. ImporteTotal is text, so its format is whatever the response carried.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
Public Class RespuestaOperacionesSegurosType
    
    Private contraparteField As PersonaFisicaJuridicaType
    
    Private claveOperacionField As ClaveOperacionType
    
    Private importeTotalField As String
    
    Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
    
    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set
            Me.contraparteField = value
        End Set
    End Property
    
    Public Property ClaveOperacion() As ClaveOperacionType
        Get
            Return Me.claveOperacionField
        End Get
        Set
            Me.claveOperacionField = value
        End Set
    End Property
    
    Public Property ImporteTotal() As String
        Get
            Return Me.importeTotalField
        End Get
        Set
            Me.importeTotalField = value
        End Set
    End Property
    
    Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
        Get
            Return Me.entidadSucedidaField
        End Get
        Set
            Me.entidadSucedidaField = value
        End Set
    End Property
End Class

''' <summary>
''' Party identified either by NIF or by IDOtro, plus a name and a representative NIF. The choice
''' between the two identifiers lives in Item.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
Public Class PersonaFisicaJuridicaType
    
    Private nombreRazonField As String
    
    Private nIFRepresentanteField As String
    
    Private itemField As Object
    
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
    
    ''' <summary>
    ''' The two XmlElement attributes make Item a choice decided by its runtime type. A String is
    ''' written as NIF, an IDOtroType as IDOtro, and any other type makes serialization fail.
    ''' Reading works the other way round, so check TypeOf Item Is String before treating it as a
    ''' NIF. Item set to Nothing writes neither element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),  _
     System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>  _
    Public Property Item() As Object
        Get
            Return Me.itemField
        End Get
        Set
            Me.itemField = value
        End Set
    End Property
End Class

''' <summary>
''' Foreign identifier: an optional country code, an identifier type and the identifier text.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
Public Class IDOtroType
    
    Private codigoPaisField As CountryType2
    
    ''' <summary>
    ''' Companion flag for CodigoPais under the serializer's Specified convention. CodigoPais is
    ''' written only while this flag is True, and reading sets the flag True only when the element
    ''' is present. Setting CodigoPais alone therefore leaves it out of the XML, and XmlIgnore keeps
    ''' the flag itself from being written.
    ''' </summary>
    Private codigoPaisFieldSpecified As Boolean
    
    Private iDTypeField As PersonaFisicaJuridicaIDTypeType
    
    Private idField As String
    
    Public Property CodigoPais() As CountryType2
        Get
            Return Me.codigoPaisField
        End Get
        Set
            Me.codigoPaisField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property CodigoPaisSpecified() As Boolean
        Get
            Return Me.codigoPaisFieldSpecified
        End Get
        Set
            Me.codigoPaisFieldSpecified = value
        End Set
    End Property
    
    Public Property IDType() As PersonaFisicaJuridicaIDTypeType
        Get
            Return Me.iDTypeField
        End Get
        Set
            Me.iDTypeField = value
        End Set
    End Property
    
    Public Property ID() As String
        Get
            Return Me.idField
        End Get
        Set
            Me.idField = value
        End Set
    End Property
End Class

''' <summary>
''' Party identified by name and NIF only. Unlike PersonaFisicaJuridicaType, it has no IDOtro
''' choice, so NIF is a plain string element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
Public Class PersonaFisicaJuridicaUnicaESType
    
    Private nombreRazonField As String
    
    Private nIFField As String
    
    Public Property NombreRazon() As String
        Get
            Return Me.nombreRazonField
        End Get
        Set
            Me.nombreRazonField = value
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
''' Query result for an insurance operation: its data, the presentation details and the record's
''' status.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
Public Class RegistroRespuestaConsultaOperacionesSegurosType
    
    Private datosOperacionesSegurosField As RespuestaOperacionesSegurosType
    
    Private datosPresentacionField As DatosPresentacion2Type
    
    Private estadoOperacionesSegurosField As EstadoFactura2Type
    
    Public Property DatosOperacionesSeguros() As RespuestaOperacionesSegurosType
        Get
            Return Me.datosOperacionesSegurosField
        End Get
        Set
            Me.datosOperacionesSegurosField = value
        End Set
    End Property
    
    Public Property DatosPresentacion() As DatosPresentacion2Type
        Get
            Return Me.datosPresentacionField
        End Get
        Set
            Me.datosPresentacionField = value
        End Set
    End Property
    
    Public Property EstadoOperacionesSeguros() As EstadoFactura2Type
        Get
            Return Me.estadoOperacionesSegurosField
        End Get
        Set
            Me.estadoOperacionesSegurosField = value
        End Set
    End Property
End Class

''' <summary>
''' Status of a stored record: last modification timestamp, state, and an error code and
''' description. Fields whose elements are absent from the response stay Nothing after reading.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
Public Class EstadoFactura2Type
    
    Private timestampUltimaModificacionField As String
    
    Private estadoRegistroField As EstadoRegistroSIIType
    
    Private codigoErrorRegistroField As String
    
    Private descripcionErrorRegistroField As String
    
    Public Property TimestampUltimaModificacion() As String
        Get
            Return Me.timestampUltimaModificacionField
        End Get
        Set
            Me.timestampUltimaModificacionField = value
        End Set
    End Property
    
    Public Property EstadoRegistro() As EstadoRegistroSIIType
        Get
            Return Me.estadoRegistroField
        End Get
        Set
            Me.estadoRegistroField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Mapped to the schema integer type but held as a string, so the code is compared and
    ''' displayed as text and no numeric conversion happens in this class.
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
End Class

''' <summary>
''' Query result for a travel agency record. It has the same three parts as the insurance record:
''' data held in a RespuestaCobrosMetalicoType, presentation details and status.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
Public Class RegistroRespuestaConsultaAgenciasViajesType
    
    Private datosAgenciasViajesField As RespuestaCobrosMetalicoType
    
    Private datosPresentacionField As DatosPresentacion2Type
    
    Private estadoAgenciasViajesField As EstadoFactura2Type
    
    Public Property DatosAgenciasViajes() As RespuestaCobrosMetalicoType
        Get
            Return Me.datosAgenciasViajesField
        End Get
        Set
            Me.datosAgenciasViajesField = value
        End Set
    End Property
    
    Public Property DatosPresentacion() As DatosPresentacion2Type
        Get
            Return Me.datosPresentacionField
        End Get
        Set
            Me.datosPresentacionField = value
        End Set
    End Property
    
    Public Property EstadoAgenciasViajes() As EstadoFactura2Type
        Get
            Return Me.estadoAgenciasViajesField
        End Get
        Set
            Me.estadoAgenciasViajesField = value
        End Set
    End Property
End Class


End Namespace
