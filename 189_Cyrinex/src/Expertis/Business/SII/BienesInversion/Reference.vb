' Defines the XML data classes that XmlSerializer fills when reading ledger-query responses, and
' that it can also write back out. Each Registro...Type class holds one returned record and is
' built from the same kinds of parts: an invoice identifier, a data block, a DatosPresentacion
' block and a status block, with the detailed content in the classes after them. No class contains
' logic; each property is a plain get/set over a private field, and amounts, dates and codes stay
' as text for callers to convert. The XmlType attribute on each class puts it in either the
' RespuestaConsultaLR.xsd or the SuministroInformacion.xsd namespace, and that choice decides how
' its child elements are qualified. Element names come from property names and element order from
' declaration order, so renaming or reordering a property changes the XML this code accepts and
' produces.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Expertis.Business.SII.BienesInversion
    
    ''' <summary>
    ''' Every class in this file carries this same attribute set. Serializable allows runtime
    ''' serialization of instances, DebuggerStepThrough makes the debugger step over the accessor
    ''' bodies, DesignerCategory("code") stops designers from opening the class as a component, and
    ''' XmlType sets the namespace for the class's child elements. EstadoFactura2Type is the status
    ''' block used by four record types: AgenciasViajes, CobrosMetalico, DetOperIntracomunitarias
    ''' and Bienes. The Recibidas record uses EstadoFacturaType instead.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones"& _ 
        "/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class EstadoFactura2Type
        
        ''' <summary>
        ''' The timestamp is kept as a String rather than a DateTime, so the text from the response
        ''' is stored exactly as received and is never parsed. A missing element leaves this field
        ''' as Nothing after deserialization.
        ''' </summary>
        Private timestampUltimaModificacionField As String
        
        Private estadoRegistroField As EstadoRegistroSIIType1
        
        ''' <summary>
        ''' This backing field holds the error code as text. The XML type mapping is set on the
        ''' property below, not here.
        ''' </summary>
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        ''' <summary>
        ''' Like every property in this file, this is a bare accessor with no validation.
        ''' XmlSerializer only round-trips public members that have both get and set, so removing a
        ''' setter would silently drop the element from both reading and writing.
        ''' </summary>
        Public Property TimestampUltimaModificacion() As String
            Get
                Return Me.timestampUltimaModificacionField
            End Get
            Set
                Me.timestampUltimaModificacionField = value
            End Set
        End Property
        
        Public Property EstadoRegistro() As EstadoRegistroSIIType1
            Get
                Return Me.estadoRegistroField
            End Get
            Set
                Me.estadoRegistroField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType "integer" maps the element to the XML Schema integer type, but the value stays
        ''' a String. This means it is not limited to a .NET numeric range. Callers must parse it
        ''' before comparing it with numeric error codes, and a Nothing value leaves the element out
        ''' of written XML.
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
    ''' One AgenciasViajes record from a query result. It reuses RespuestaCobrosMetalicoType for its
    ''' data and EstadoFactura2Type for its status, the same pair the CobrosMetalico record uses. A
    ''' change to either shared class therefore alters both record layouts.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones"& _ 
        "/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaAgenciasViajesType
        
        ''' <summary>
        ''' The element name on the wire is DatosAgenciasViajes because it comes from the property
        ''' name. Its children follow the RespuestaCobrosMetalicoType shape.
        ''' </summary>
        Private datosAgenciasViajesField As RespuestaCobrosMetalicoType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        ''' <summary>
        ''' Serialized as EstadoAgenciasViajes, with the four status children of EstadoFactura2Type
        ''' inside it.
        ''' </summary>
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
    
    ''' <summary>
    ''' The data block shared by the AgenciasViajes and CobrosMetalico records: a counterparty, a
    ''' total, and an EntidadSucedida. It sits in the response namespace, while
    ''' PersonaFisicaJuridicaUnicaESType is a separate class with its own XmlType setting.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones"& _ 
        "/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaCobrosMetalicoType
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' The total is kept as a String so the decimal text is neither rounded nor reformatted.
        ''' XML decimals always use a dot, so callers should parse it with the invariant culture.
        ''' For example, parsing "1234.56" under a culture that uses a comma as its decimal
        ''' separator would not give 1234.56.
        ''' </summary>
        Private importeTotalField As String
        
        ''' <summary>
        ''' This field is a reference type, so leaving it Nothing omits the EntidadSucedida element
        ''' when writing. After reading, Nothing means the response did not include it.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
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
    ''' Has the same three-part layout as the AgenciasViajes record; only the element names differ
    ''' (DatosCobroMetalico, EstadoCobroMetalico). XmlSerializer takes those names from the property
    ''' names, so the two classes cannot be merged without changing the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones"& _ 
        "/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaCobrosMetalicoType
        
        ''' <summary>
        ''' Shares its data class with the AgenciasViajes record, so adding a member to
        ''' RespuestaCobrosMetalicoType affects both records.
        ''' </summary>
        Private datosCobroMetalicoField As RespuestaCobrosMetalicoType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        Private estadoCobroMetalicoField As EstadoFactura2Type
        
        Public Property DatosCobroMetalico() As RespuestaCobrosMetalicoType
            Get
                Return Me.datosCobroMetalicoField
            End Get
            Set
                Me.datosCobroMetalicoField = value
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
        
        Public Property EstadoCobroMetalico() As EstadoFactura2Type
            Get
                Return Me.estadoCobroMetalicoField
            End Get
            Set
                Me.estadoCobroMetalicoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Pairs a counterparty with one OperacionIntracomunitariaType. This class is in the response
    ''' namespace but nests a class from the SuministroInformacion namespace, so the children of
    ''' DetOperIntracomunitarias are qualified with the other namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones"& _ 
        "/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaDetOperIntracomunitariaType
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' Holds a single object, not an array, so one record carries exactly one operation block.
        ''' </summary>
        Private detOperIntracomunitariasField As OperacionIntracomunitariaType
        
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        Public Property DetOperIntracomunitarias() As OperacionIntracomunitariaType
            Get
                Return Me.detOperIntracomunitariasField
            End Get
            Set
                Me.detOperIntracomunitariasField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The content of one intra-community operation. Because it is in the SuministroInformacion.xsd
    ''' namespace, its child elements use that namespace even when nested inside a
    ''' response-namespace class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones"& _ 
        "/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class OperacionIntracomunitariaType
        
        ''' <summary>
        ''' Typed with a class named after this class and property. Whether the element is written
        ''' when unset depends on that type, because no Specified flag accompanies it.
        ''' </summary>
        Private tipoOperacionField As OperacionIntracomunitariaTypeTipoOperacion
        
        Private claveDeclaradoField As OperacionIntracomunitariaTypeClaveDeclarado
        
        Private estadoMiembroField As CountryMiembroType
        
        ''' <summary>
        ''' The text fields from here to NumRegistroAcuerdoFacturacion are unvalidated Strings. Any
        ''' value, including an empty string, is written as an element, and only Nothing omits it.
        ''' </summary>
        Private plazoOperacionField As String
        
        Private descripcionBienesField As String
        
        Private direccionOperadorField As String
        
        Private facturasODocumentacionField As String
        
        ''' <summary>
        ''' RefExterna, NumRegistroAcuerdoFacturacion and EntidadSucedida are repeated in
        ''' BienDeInversionType as separate declarations, not through a shared base class. A change
        ''' to one copy does not reach the other.
        ''' </summary>
        Private refExternaField As String
        
        Private numRegistroAcuerdoFacturacionField As String
        
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        
        ''' <summary>
        ''' Written only when the companion flag below is True; the value alone does not control
        ''' whether the element appears.
        ''' </summary>
        Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType
        
        ''' <summary>
        ''' Backing store for the RegPrevioGGEEoREDEMEoCompetenciaSpecified flag. It starts False,
        ''' so a new instance omits the element until a caller sets the flag.
        ''' </summary>
        Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean
        
        Public Property TipoOperacion() As OperacionIntracomunitariaTypeTipoOperacion
            Get
                Return Me.tipoOperacionField
            End Get
            Set
                Me.tipoOperacionField = value
            End Set
        End Property
        
        Public Property ClaveDeclarado() As OperacionIntracomunitariaTypeClaveDeclarado
            Get
                Return Me.claveDeclaradoField
            End Get
            Set
                Me.claveDeclaradoField = value
            End Set
        End Property
        
        Public Property EstadoMiembro() As CountryMiembroType
            Get
                Return Me.estadoMiembroField
            End Get
            Set
                Me.estadoMiembroField = value
            End Set
        End Property
        
        Public Property PlazoOperacion() As String
            Get
                Return Me.plazoOperacionField
            End Get
            Set
                Me.plazoOperacionField = value
            End Set
        End Property
        
        Public Property DescripcionBienes() As String
            Get
                Return Me.descripcionBienesField
            End Get
            Set
                Me.descripcionBienesField = value
            End Set
        End Property
        
        Public Property DireccionOperador() As String
            Get
                Return Me.direccionOperadorField
            End Get
            Set
                Me.direccionOperadorField = value
            End Set
        End Property
        
        Public Property FacturasODocumentacion() As String
            Get
                Return Me.facturasODocumentacionField
            End Get
            Set
                Me.facturasODocumentacionField = value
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
        
        Public Property NumRegistroAcuerdoFacturacion() As String
            Get
                Return Me.numRegistroAcuerdoFacturacionField
            End Get
            Set
                Me.numRegistroAcuerdoFacturacionField = value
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
        
        Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaField
            End Get
            Set
                Me.regPrevioGGEEoREDEMEoCompetenciaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag from becoming an element of its own. XmlSerializer still finds
        ''' it by name, as the property name plus "Specified", and uses it as a presence switch.
        ''' When False, RegPrevioGGEEoREDEMEoCompetencia is left out on write; when that element is
        ''' read, the serializer sets the flag to True. For example, setting the value but leaving
        ''' the flag False produces XML without the element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
            End Get
            Set
                Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One DetOperIntracomunitarias record in four parts, in declaration order: identifier,
    ''' operation data, DatosPresentacion and status. Reordering the properties changes the element
    ''' sequence that is written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones"& _ 
        "/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaDetOperIntracomunitariasType
        
        ''' <summary>
        ''' Uses the same identifier type as RegistroRespuestaConsultaBienesType. Changes to
        ''' IDFacturaComunitariaType affect both record kinds.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType
        
        Private datosDetOperIntracomunitariasField As RespuestaDetOperIntracomunitariaType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        Private estadoFacturaField As EstadoFactura2Type
        
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        Public Property DatosDetOperIntracomunitarias() As RespuestaDetOperIntracomunitariaType
            Get
                Return Me.datosDetOperIntracomunitariasField
            End Get
            Set
                Me.datosDetOperIntracomunitariasField = value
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
        
        Public Property EstadoFactura() As EstadoFactura2Type
            Get
                Return Me.estadoFacturaField
            End Get
            Set
                Me.estadoFacturaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One Bienes record. It has the same four-part shape as the DetOperIntracomunitarias record,
    ''' but its data block is a BienDeInversionType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones"& _ 
        "/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaBienesType
        
        Private iDFacturaField As IDFacturaComunitariaType
        
        ''' <summary>
        ''' The data block comes from the SuministroInformacion namespace, so the DatosBienInversion
        ''' element belongs to this class's namespace while its children use the other namespace.
        ''' </summary>
        Private datosBienInversionField As BienDeInversionType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        Private estadoFacturaField As EstadoFactura2Type
        
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        Public Property DatosBienInversion() As BienDeInversionType
            Get
                Return Me.datosBienInversionField
            End Get
            Set
                Me.datosBienInversionField = value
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
        
        Public Property EstadoFactura() As EstadoFactura2Type
            Get
                Return Me.estadoFacturaField
            End Get
            Set
                Me.estadoFacturaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The content of one BienDeInversion entry. Every member except EntidadSucedida is a String,
    ''' so dates, percentages and amounts arrive unparsed and are written back exactly as stored.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones"& _ 
        "/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class BienDeInversionType
        
        Private identificacionBienField As String
        
        ''' <summary>
        ''' The date is held as text, with no DateTime conversion, so the format in the XML is
        ''' preserved both ways. Callers comparing dates must parse it themselves.
        ''' </summary>
        Private fechaInicioUtilizacionField As String
        
        ''' <summary>
        ''' The values in this field and the two regularization fields are numeric text. Arithmetic
        ''' on them needs an invariant-culture parse, for the same dot-decimal reason as
        ''' ImporteTotal.
        ''' </summary>
        Private prorrataAnualDefinitivaField As String
        
        Private regularizacionAnualDeduccionField As String
        
        Private identificacionEntregaField As String
        
        Private regularizacionDeduccionEfectuadaField As String
        
        Private refExternaField As String
        
        Private numRegistroAcuerdoFacturacionField As String
        
        ''' <summary>
        ''' Mirrors the EntidadSucedida member of OperacionIntracomunitariaType and
        ''' RespuestaCobrosMetalicoType. Leaving it Nothing omits the element.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        
        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set
                Me.identificacionBienField = value
            End Set
        End Property
        
        Public Property FechaInicioUtilizacion() As String
            Get
                Return Me.fechaInicioUtilizacionField
            End Get
            Set
                Me.fechaInicioUtilizacionField = value
            End Set
        End Property
        
        Public Property ProrrataAnualDefinitiva() As String
            Get
                Return Me.prorrataAnualDefinitivaField
            End Get
            Set
                Me.prorrataAnualDefinitivaField = value
            End Set
        End Property
        
        Public Property RegularizacionAnualDeduccion() As String
            Get
                Return Me.regularizacionAnualDeduccionField
            End Get
            Set
                Me.regularizacionAnualDeduccionField = value
            End Set
        End Property
        
        Public Property IdentificacionEntrega() As String
            Get
                Return Me.identificacionEntregaField
            End Get
            Set
                Me.identificacionEntregaField = value
            End Set
        End Property
        
        Public Property RegularizacionDeduccionEfectuada() As String
            Get
                Return Me.regularizacionDeduccionEfectuadaField
            End Get
            Set
                Me.regularizacionDeduccionEfectuadaField = value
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
        
        Public Property NumRegistroAcuerdoFacturacion() As String
            Get
                Return Me.numRegistroAcuerdoFacturacionField
            End Get
            Set
                Me.numRegistroAcuerdoFacturacionField = value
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
    ''' One Recibidas record, with five parts. It differs from the other records in three ways: its
    ''' identifier is IDFacturaRecibidaType, its status is EstadoFacturaType rather than
    ''' EstadoFactura2Type, and it adds a DatosDescuadreContraparte block at the end of the
    ''' sequence.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones"& _ 
        "/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaRecibidasType
        
        Private iDFacturaField As IDFacturaRecibidaType
        
        ''' <summary>
        ''' FacturaRespuestaRecibidaType derives from FacturaRespuestaType. The DatosFacturaRecibida
        ''' element therefore contains the base-class members first, followed by the members
        ''' declared in the derived class.
        ''' </summary>
        Private datosFacturaRecibidaField As FacturaRespuestaRecibidaType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        ''' <summary>
        ''' This uses a different status class from the other records in this file, so
        ''' status-handling code cannot treat all records alike.
        ''' </summary>
        Private estadoFacturaField As EstadoFacturaType
        
        ''' <summary>
        ''' The last element of the record. A Nothing value omits it, so callers must check for
        ''' Nothing before reading its members.
        ''' </summary>
        Private datosDescuadreContraparteField As DatosDescuadreContraparteType
        
        Public Property IDFactura() As IDFacturaRecibidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        Public Property DatosFacturaRecibida() As FacturaRespuestaRecibidaType
            Get
                Return Me.datosFacturaRecibidaField
            End Get
            Set
                Me.datosFacturaRecibidaField = value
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
        
        Public Property EstadoFactura() As EstadoFacturaType
            Get
                Return Me.estadoFacturaField
            End Get
            Set
                Me.estadoFacturaField = value
            End Set
        End Property
        
        Public Property DatosDescuadreContraparte() As DatosDescuadreContraparteType
            Get
                Return Me.datosDescuadreContraparteField
            End Get
            Set
                Me.datosDescuadreContraparteField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Identifies a received invoice by its issuer, its number or series, an optional
    ''' NumSerieFacturaEmisorResumenFin, and the issue date. Every member except the issuer is plain
    ''' text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones"& _ 
        "/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class IDFacturaRecibidaType
        
        ''' <summary>
        ''' The issuer is wrapped in its own class so the XML can hold either of two alternative
        ''' child elements. Nothing omits the whole IDEmisorFactura element.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaRecibidaTypeIDEmisorFactura
        
        Private numSerieFacturaEmisorField As String
        
        ''' <summary>
        ''' This field is only written when non-Nothing. A response without the element leaves it
        ''' Nothing, which callers should not confuse with an empty string.
        ''' </summary>
        Private numSerieFacturaEmisorResumenFinField As String
        
        ''' <summary>
        ''' The issue date is kept as a String, so its format is whatever the XML carries. Matching
        ''' it against local dates requires parsing.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String
        
        Public Property IDEmisorFactura() As IDFacturaRecibidaTypeIDEmisorFactura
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
        
        Public Property NumSerieFacturaEmisorResumenFin() As String
            Get
                Return Me.numSerieFacturaEmisorResumenFinField
            End Get
            Set
                Me.numSerieFacturaEmisorResumenFinField = value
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
    ''' AnonymousType maps this class to the inline complex type of the IDEmisorFactura element
    ''' rather than to a named schema type. Its only content is one choice element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplica"& _ 
        "ciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class IDFacturaRecibidaTypeIDEmisorFactura
        
        ''' <summary>
        ''' Typed as Object because it holds one of two unrelated types. The two attributes on the
        ''' property decide which one is allowed.
        ''' </summary>
        Private itemField As Object
        
        ''' <summary>
        ''' A choice keyed on runtime type. A String is written as an NIF element and an IDOtroType
        ''' instance as an IDOtro element; reading sets Item to whichever of the two appears.
        ''' Assigning any other type makes XmlSerializer throw an InvalidOperationException when
        ''' writing, so callers must test the type with TypeOf before casting after a read.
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
    ''' Inherits FacturaRespuestaType. XmlSerializer writes the base-class elements before the five
    ''' added here, so the base members always precede DesgloseFactura in the output.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones"& _ 
        "/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class FacturaRespuestaRecibidaType
        Inherits FacturaRespuestaType
        
        ''' <summary>
        ''' A breakdown that holds two separate arrays, each with its own wrapper element.
        ''' </summary>
        Private desgloseFacturaField As DesgloseFacturaRecibidasType
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        Private fechaRegContableField As String
        
        ''' <summary>
        ''' The deductible amount is kept as decimal text and is not computed from the breakdown
        ''' lines. Nothing here checks that it matches the sum of their amounts.
        ''' </summary>
        Private cuotaDeducibleField As String
        
        Private pagosField As FacturaARType
        
        Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
            Get
                Return Me.desgloseFacturaField
            End Get
            Set
                Me.desgloseFacturaField = value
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
        
        Public Property FechaRegContable() As String
            Get
                Return Me.fechaRegContableField
            End Get
            Set
                Me.fechaRegContableField = value
            End Set
        End Property
        
        Public Property CuotaDeducible() As String
            Get
                Return Me.cuotaDeducibleField
            End Get
            Set
                Me.cuotaDeducibleField = value
            End Set
        End Property
        
        Public Property Pagos() As FacturaARType
            Get
                Return Me.pagosField
            End Get
            Set
                Me.pagosField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds two optional arrays that share the same item element name, DetalleIVA. Only the
    ''' wrapper element tells them apart, so a DetalleIVA read under InversionSujetoPasivo is a
    ''' DetalleIVARecibida2Type, and one read under DesgloseIVA is a DetalleIVARecibidaType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones"& _ 
        "/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class DesgloseFacturaRecibidasType
        
        Private inversionSujetoPasivoField() As DetalleIVARecibida2Type
        
        Private desgloseIVAField() As DetalleIVARecibidaType
        
        ''' <summary>
        ''' XmlArrayItem turns the array into a wrapper element named after the property, with one
        ''' DetalleIVA child per entry. Because IsNullable is False, Nothing entries are skipped
        ''' rather than written as nil. For example, an array of three entries, one of them Nothing,
        ''' produces two DetalleIVA children. A Nothing array omits the wrapper entirely, while an
        ''' empty array writes an empty wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=false)>  _
        Public Property InversionSujetoPasivo() As DetalleIVARecibida2Type()
            Get
                Return Me.inversionSujetoPasivoField
            End Get
            Set
                Me.inversionSujetoPasivoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The same wrapper and item rules as InversionSujetoPasivo, but the items carry the two
        ''' REAGYP members as well.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=false)>  _
        Public Property DesgloseIVA() As DetalleIVARecibidaType()
            Get
                Return Me.desgloseIVAField
            End Get
            Set
                Me.desgloseIVAField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Has the same first five members, in the same order, as DetalleIVARecibidaType, but the two
    ''' classes are declared separately rather than through inheritance. Adding a member to one does
    ''' not add it to the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones"& _ 
        "/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class DetalleIVARecibida2Type
        
        ''' <summary>
        ''' The rate, base and quota values are all decimal text. No arithmetic links them here, so
        ''' a quota that does not equal base times rate is stored without complaint.
        ''' </summary>
        Private tipoImpositivoField As String
        
        Private baseImponibleField As String
        
        Private cuotaSoportadaField As String
        
        Private tipoRecargoEquivalenciaField As String
        
        Private cuotaRecargoEquivalenciaField As String
        
        Public Property TipoImpositivo() As String
            Get
                Return Me.tipoImpositivoField
            End Get
            Set
                Me.tipoImpositivoField = value
            End Set
        End Property
        
        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set
                Me.baseImponibleField = value
            End Set
        End Property
        
        Public Property CuotaSoportada() As String
            Get
                Return Me.cuotaSoportadaField
            End Get
            Set
                Me.cuotaSoportadaField = value
            End Set
        End Property
        
        Public Property TipoRecargoEquivalencia() As String
            Get
                Return Me.tipoRecargoEquivalenciaField
            End Get
            Set
                Me.tipoRecargoEquivalenciaField = value
            End Set
        End Property
        
        Public Property CuotaRecargoEquivalencia() As String
            Get
                Return Me.cuotaRecargoEquivalenciaField
            End Get
            Set
                Me.cuotaRecargoEquivalenciaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A breakdown line with five members matching DetalleIVARecibida2Type, plus
    ''' PorcentCompensacionREAGYP and ImporteCompensacionREAGYP at the end of the sequence.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones"& _ 
        "/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class DetalleIVARecibidaType
        
        Private tipoImpositivoField As String
        
        Private baseImponibleField As String
        
        Private cuotaSoportadaField As String
        
        Private tipoRecargoEquivalenciaField As String
        
        Private cuotaRecargoEquivalenciaField As String
        
        ''' <summary>
        ''' The REAGYP percentage and amount are optional text. A Nothing value omits each element,
        ''' so lines without them serialize exactly like the five-member type.
        ''' </summary>
        Private porcentCompensacionREAGYPField As String
        
        Private importeCompensacionREAGYPField As String
        
        Public Property TipoImpositivo() As String
            Get
                Return Me.tipoImpositivoField
            End Get
            Set
                Me.tipoImpositivoField = value
            End Set
        End Property
        
        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set
                Me.baseImponibleField = value
            End Set
        End Property
        
        Public Property CuotaSoportada() As String
            Get
                Return Me.cuotaSoportadaField
            End Get
            Set
                Me.cuotaSoportadaField = value
            End Set
        End Property
        
        Public Property TipoRecargoEquivalencia() As String
            Get
                Return Me.tipoRecargoEquivalenciaField
            End Get
            Set
                Me.tipoRecargoEquivalenciaField = value
            End Set
        End Property
        
        Public Property CuotaRecargoEquivalencia() As String
            Get
                Return Me.cuotaRecargoEquivalenciaField
            End Get
            Set
                Me.cuotaRecargoEquivalenciaField = value
            End Set
        End Property
        
        Public Property PorcentCompensacionREAGYP() As String
            Get
                Return Me.porcentCompensacionREAGYPField
            End Get
            Set
                Me.porcentCompensacionREAGYPField = value
            End Set
        End Property
        
        Public Property ImporteCompensacionREAGYP() As String
            Get
                Return Me.importeCompensacionREAGYPField
            End Get
            Set
                Me.importeCompensacionREAGYPField = value
            End Set
        End Property
    End Class
End Namespace
