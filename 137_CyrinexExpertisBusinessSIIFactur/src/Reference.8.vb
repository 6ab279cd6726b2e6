' Defines XML-serializable data classes for the SII submission and response documents, plus
' completion-argument classes for asynchronous web service calls on received invoices. Each
' RespuestaLR...Type class derives from RespuestaComunAltaType, which carries the batch-level CSV,
' presentation data, header and send status, and adds a repeated RespuestaLinea array of
' per-record results. Every per-record response class ends with the same outcome block: a status,
' an error code and description, a CSV and an optional RegistroDuplicadoType. Each property only
' reads or writes one private field, and XmlSerializer fills and reads the classes through those
' properties. The three EventArgs classes return the first element of a results array once they
' have checked for an error or a cancellation.
Option Strict Off
Option Explicit On

Imports System



''' <summary>
''' Maps an anonymous complex type nested in the response schema, so XmlSerializer treats it only as
''' the content of its parent's PeriodoLiquidacion element and writes no xsi:type for it. Three more
''' classes below have exactly these two members, but each is a separate type bound to a different
''' parent, so an instance of one cannot be assigned to another parent's PeriodoLiquidacion
''' property.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class RespuestaOperacionesSegurosTypePeriodoLiquidacion
    
    ''' <summary>
    ''' The fiscal year is held as plain text, and nothing in this class checks its format or range,
    ''' so any string that is set is serialized unchanged.
    ''' </summary>
    Private ejercicioField As String
    
    ''' <summary>
    ''' Serialized as the Periodo child element, after Ejercicio, because XmlSerializer writes
    ''' elements in property declaration order.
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
''' Describes the record that the service matched as a duplicate. It is declared in the
''' SuministroInformacion namespace rather than the response namespace, so its child elements are
''' read and written in that namespace even when the RegistroDuplicado element that wraps it sits
''' inside a response-namespace parent.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Public Class RegistroDuplicadoType
    
    ''' <summary>
    ''' Uses EstadoRegistroSIIType, not the EstadoRegistroType used by the response-line classes, so
    ''' the two status values cannot be assigned to each other without a conversion.
    ''' </summary>
    Private estadoRegistroField As EstadoRegistroSIIType
    
    ''' <summary>
    ''' Kept as text even though the element is typed as an integer in the schema. Comparing codes
    ''' therefore means comparing strings or parsing them first.
    ''' </summary>
    Private codigoErrorRegistroField As String
    
    Private descripcionErrorRegistroField As String
    
    Public Property EstadoRegistro() As EstadoRegistroSIIType
        Get
            Return Me.estadoRegistroField
        End Get
        Set
            Me.estadoRegistroField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The DataType setting tells XmlSerializer to treat the element as xs:integer while the CLR
    ''' type stays String. This pattern repeats on every CodigoErrorRegistro property in this
    ''' document.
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
''' One response line for an AgenciasViajes record. It first identifies the settlement period and
''' the counterparty, then reports the per-record outcome. The shown code gives the response-line
''' classes no common base type, so code that reads outcomes from several kinds of line must handle
''' each class on its own.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
Public Class RespuestaAgenciasViajesType
    
    ''' <summary>
    ''' Stays Nothing until a value is set or a PeriodoLiquidacion element is deserialized, so
    ''' callers should check it before reading Ejercicio or Periodo.
    ''' </summary>
    Private periodoLiquidacionField As RespuestaAgenciasViajesTypePeriodoLiquidacion
    
    ''' <summary>
    ''' Identifies the other party by a PersonaFisicaJuridicaType reference. Setting it stores that
    ''' same object, so changes made to it afterwards show up when the line is serialized.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType
    
    ''' <summary>
    ''' This is the per-line outcome, separate from the batch-wide EstadoEnvio on
    ''' RespuestaComunAltaType, so one line can fail while the batch as a whole is accepted.
    ''' </summary>
    Private estadoRegistroField As EstadoRegistroType
    
    ''' <summary>
    ''' Holds the line's error code as text, which pairs with DescripcionErrorRegistro below.
    ''' </summary>
    Private codigoErrorRegistroField As String
    
    Private descripcionErrorRegistroField As String
    
    ''' <summary>
    ''' This CSV belongs to this line alone and is distinct from the batch CSV held on
    ''' RespuestaComunAltaType.
    ''' </summary>
    Private cSVField As String
    
    ''' <summary>
    ''' Stays Nothing when the XML has no RegistroDuplicado element, so a Nothing value here means
    ''' that no duplicate data came back for the line.
    ''' </summary>
    Private registroDuplicadoField As RegistroDuplicadoType
    
    ''' <summary>
    ''' The type is the anonymous RespuestaAgenciasViajesTypePeriodoLiquidacion, so a period object
    ''' built for a different response-line class cannot be reused here.
    ''' </summary>
    Public Property PeriodoLiquidacion() As RespuestaAgenciasViajesTypePeriodoLiquidacion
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
    ''' The code is serialized as an integer element but returned as a String, so leading zeros or
    ''' very long values come back exactly as received, with no numeric conversion in this class.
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
    
    ''' <summary>
    ''' The per-record CSV is a plain string with no format check, so an empty or missing element
    ''' yields an empty string or Nothing, depending on the XML.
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
    ''' Its type comes from the SuministroInformacion namespace, while the containing element name
    ''' still follows this class's response namespace.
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
''' An anonymous period type used only by RespuestaAgenciasViajesType.PeriodoLiquidacion. It has the
''' same two members, in the same order, as the other period classes.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
Public Class RespuestaAgenciasViajesTypePeriodoLiquidacion
    
    ''' <summary>
    ''' Holds the fiscal year as free text. Any validation of the year has to happen outside this
    ''' class.
    ''' </summary>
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
''' A response line with the same seven members, in the same order, as RespuestaAgenciasViajesType.
''' Because XmlSerializer emits elements in declaration order, reordering these properties would
''' change the element sequence that the schema expects.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
Public Class RespuestaMetalicoType
    
    ''' <summary>
    ''' Typed to this class's own anonymous period type, RespuestaMetalicoTypePeriodoLiquidacion.
    ''' </summary>
    Private periodoLiquidacionField As RespuestaMetalicoTypePeriodoLiquidacion
    
    ''' <summary>
    ''' Counterparty of the record, as a PersonaFisicaJuridicaType. It is Nothing when the element
    ''' is absent.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType
    
    Private estadoRegistroField As EstadoRegistroType
    
    Private codigoErrorRegistroField As String
    
    Private descripcionErrorRegistroField As String
    
    Private cSVField As String
    
    ''' <summary>
    ''' Duplicate information, if any. A Nothing value means the response carried no
    ''' RegistroDuplicado element for this line.
    ''' </summary>
    Private registroDuplicadoField As RegistroDuplicadoType
    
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
    ''' Same integer-typed string convention as the other CodigoErrorRegistro properties, so do not
    ''' change the property type without also changing how the element is mapped.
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
''' An anonymous period type bound to RespuestaMetalicoType. It is structurally identical to the
''' other PeriodoLiquidacion classes but is not interchangeable with them.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
Public Class RespuestaMetalicoTypePeriodoLiquidacion
    
    Private ejercicioField As String
    
    ''' <summary>
    ''' The period is serialized after the year, following declaration order.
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
''' A response line that identifies its record by invoice ID and external reference rather than by
''' period and counterparty. The outcome block after RefExterna matches the other response-line
''' classes.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
Public Class RespuestaComunitariaType
    
    ''' <summary>
    ''' Typed as IDFacturaComunitariaType. RespuestaBienType uses this same ID type, so an ID object
    ''' can be shared between the two kinds of line.
    ''' </summary>
    Private iDFacturaField As IDFacturaComunitariaType
    
    ''' <summary>
    ''' A free-text reference with no constraints applied here. It is serialized right after
    ''' IDFactura.
    ''' </summary>
    Private refExternaField As String
    
    Private estadoRegistroField As EstadoRegistroType
    
    Private codigoErrorRegistroField As String
    
    Private descripcionErrorRegistroField As String
    
    ''' <summary>
    ''' The CSV for this single line, independent of the batch CSV held by the containing
    ''' RespuestaLROComunitariasType.
    ''' </summary>
    Private cSVField As String
    
    Private registroDuplicadoField As RegistroDuplicadoType
    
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
''' A response line with nine members. It combines a settlement period, an invoice ID, and an
''' IdentificacionBien string before the shared outcome block. The members are serialized in the
''' order they are declared here.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
Public Class RespuestaBienType
    
    ''' <summary>
    ''' Typed to RespuestaBienTypePeriodoLiquidacion, so only that anonymous class fits here.
    ''' </summary>
    Private periodoLiquidacionField As RespuestaBienTypePeriodoLiquidacion
    
    ''' <summary>
    ''' Reuses IDFacturaComunitariaType, the same ID class that RespuestaComunitariaType uses.
    ''' </summary>
    Private iDFacturaField As IDFacturaComunitariaType
    
    ''' <summary>
    ''' A plain string with no validation in this class. It is serialized between IDFactura and
    ''' RefExterna.
    ''' </summary>
    Private identificacionBienField As String
    
    Private refExternaField As String
    
    Private estadoRegistroField As EstadoRegistroType
    
    Private codigoErrorRegistroField As String
    
    Private descripcionErrorRegistroField As String
    
    Private cSVField As String
    
    Private registroDuplicadoField As RegistroDuplicadoType
    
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
    ''' The error code element is typed as an integer in the schema but is stored as a String, as in
    ''' the other response lines.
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
''' An anonymous period type owned by RespuestaBienType. Its two members match those of the other
''' period classes exactly.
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
''' A response line for a received invoice, keyed by IDFacturaRecibidaType. The arrays in
''' RespuestaLRFRecibidasType hold instances of this class.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
Public Class RespuestaRecibidaType
    
    ''' <summary>
    ''' Holds the received-invoice identifier, which is a different class from the IDs used by the
    ''' issued and comunitaria lines.
    ''' </summary>
    Private iDFacturaField As IDFacturaRecibidaType
    
    Private refExternaField As String
    
    Private estadoRegistroField As EstadoRegistroType
    
    Private codigoErrorRegistroField As String
    
    Private descripcionErrorRegistroField As String
    
    Private cSVField As String
    
    ''' <summary>
    ''' Nothing unless the response includes a RegistroDuplicado element for this line.
    ''' </summary>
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
''' A response line for an issued invoice, keyed by IDFacturaExpedidaType. RespuestaLRFEmitidasType
''' is the container whose RespuestaLinea array holds these lines.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
Public Class RespuestaExpedidaType
    
    ''' <summary>
    ''' Holds the issued-invoice identifier. The shape of the ID is defined by
    ''' IDFacturaExpedidaType.
    ''' </summary>
    Private iDFacturaField As IDFacturaExpedidaType
    
    Private refExternaField As String
    
    Private estadoRegistroField As EstadoRegistroType
    
    Private codigoErrorRegistroField As String
    
    Private descripcionErrorRegistroField As String
    
    Private cSVField As String
    
    ''' <summary>
    ''' Optional duplicate details, which stay Nothing when the element is absent from the response.
    ''' </summary>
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
''' The common base for every batch response type. The XmlInclude list registers all seven derived
''' RespuestaLR classes with XmlSerializer, so a base-typed reference can be serialized with an
''' xsi:type and read back as the right subclass. Adding a new derived response class requires a
''' matching XmlInclude entry here, or serializing it through a base-typed reference fails.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRAgenciasViajesType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRIMetalicoType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRFRecibidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBienesInversionType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLROComunitariasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLROperacionesSegurosType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRFEmitidasType))>  _
Public Class RespuestaComunAltaType
    
    ''' <summary>
    ''' The batch-level CSV, which is separate from the CSV carried on each RespuestaLinea entry in
    ''' the derived classes.
    ''' </summary>
    Private cSVField As String
    
    ''' <summary>
    ''' Presentation data for the whole submission, as DatosPresentacionType.
    ''' </summary>
    Private datosPresentacionField As DatosPresentacionType
    
    ''' <summary>
    ''' The header is the same CabeceraSii class that SuministroInformacion uses, so one header
    ''' object can describe both the request and its response.
    ''' </summary>
    Private cabeceraField As CabeceraSii
    
    ''' <summary>
    ''' The overall send status. Each per-line EstadoRegistro must still be read to learn which
    ''' records were accepted.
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
''' The header shared by requests and responses, declared in the SuministroInformacion namespace.
''' Its three members are serialized in the order IDVersionSii, Titular, TipoComunicacion.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Public Class CabeceraSii
    
    ''' <summary>
    ''' The schema version, expressed as VersionSiiType.
    ''' </summary>
    Private iDVersionSiiField As VersionSiiType
    
    ''' <summary>
    ''' The titleholder, as PersonaFisicaJuridicaESType. Note that this is a different class from
    ''' the PersonaFisicaJuridicaType used for counterparties.
    ''' </summary>
    Private titularField As PersonaFisicaJuridicaESType
    
    ''' <summary>
    ''' The communication type key, as ClaveTipoComunicacionType.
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
''' A batch response whose lines are RespuestaOperacionesSegurosType. It inherits the batch CSV,
''' presentation data, header and send status from RespuestaComunAltaType.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
Public Class RespuestaLROperacionesSegurosType
    Inherits RespuestaComunAltaType
    
    ''' <summary>
    ''' This array starts as Nothing and is filled only by the setter or by deserialization, so
    ''' callers should test it for Nothing before looping over the lines.
    ''' </summary>
    Private respuestaLineaField() As RespuestaOperacionesSegurosType
    
    ''' <summary>
    ''' With XmlElement on an array, each line is written as a repeated RespuestaLinea element
    ''' directly under the batch element, with no wrapping container element.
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
''' A batch response that carries RespuestaAgenciasViajesType lines, built on the shared
''' RespuestaComunAltaType base.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
Public Class RespuestaLRAgenciasViajesType
    Inherits RespuestaComunAltaType
    
    ''' <summary>
    ''' The array of travel-agency response lines. It is Nothing until it is assigned.
    ''' </summary>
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
''' A batch response that carries RespuestaMetalicoType lines. The class name and the line type name
''' differ, so match them by type rather than by name.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
Public Class RespuestaLRIMetalicoType
    Inherits RespuestaComunAltaType
    
    ''' <summary>
    ''' Lines are serialized as repeated, unwrapped RespuestaLinea elements.
    ''' </summary>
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
''' A batch response that carries RespuestaComunitariaType lines.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
Public Class RespuestaLROComunitariasType
    Inherits RespuestaComunAltaType
    
    ''' <summary>
    ''' Holds one entry per record the service answered. The field is Nothing when no lines were set
    ''' or read.
    ''' </summary>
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
''' A batch response that carries RespuestaBienType lines.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
Public Class RespuestaLRBienesInversionType
    Inherits RespuestaComunAltaType
    
    ''' <summary>
    ''' The array of RespuestaBienType entries, which are serialized flat under the batch element.
    ''' </summary>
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
''' A batch response that carries RespuestaRecibidaType lines.
''' SuministroLRFacturasRecibidasCompletedEventArgs.Result returns an instance of this class.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
Public Class RespuestaLRFRecibidasType
    Inherits RespuestaComunAltaType
    
    ''' <summary>
    ''' Each element is one received-invoice outcome.
    ''' </summary>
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
''' A batch response whose lines are RespuestaExpedidaType, even though the class name refers to
''' Emitidas. The two names point to the same lines.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
Public Class RespuestaLRFEmitidasType
    Inherits RespuestaComunAltaType
    
    ''' <summary>
    ''' The issued-invoice response lines, using the same flattened RespuestaLinea mapping as the
    ''' other batch types.
    ''' </summary>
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
''' A request-side type that holds only the CabeceraSii header, in the SuministroInformacion
''' namespace.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Public Class SuministroInformacion
    
    ''' <summary>
    ''' The same header class that RespuestaComunAltaType.Cabecera uses.
    ''' </summary>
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
''' An anonymous type in the SuministroLR namespace. It extends SuministroInformacionBaja with a
''' repeated list of received-invoice records to cancel.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Public Class BajaLRFacturasRecibidas
    Inherits SuministroInformacionBaja
    
    ''' <summary>
    ''' This array stays Nothing until it is set, and each element is written as its own
    ''' RegistroLRBajaRecibidas element.
    ''' </summary>
    Private registroLRBajaRecibidasField() As LRBajaRecibidasType
    
    <System.Xml.Serialization.XmlElementAttribute("RegistroLRBajaRecibidas")>  _
    Public Property RegistroLRBajaRecibidas() As LRBajaRecibidasType()
        Get
            Return Me.registroLRBajaRecibidasField
        End Get
        Set
            Me.registroLRBajaRecibidasField = value
        End Set
    End Property
End Class

''' <summary>
''' Completion arguments for the asynchronous SuministroLRFacturasRecibidas call. They carry the raw
''' results array together with the error, cancellation and user state that AsyncCompletedEventArgs
''' keeps.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class SuministroLRFacturasRecibidasCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' The raw return values of the call. The typed Result property reads only index 0.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Declared Friend, so only code in the same assembly can create one. The base constructor
    ''' stores the exception, the cancelled flag and the user state that Result checks.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As RespuestaLRFRecibidasType
        Get
            ' This call throws before any cast happens: a TargetInvocationException wrapping Error
            ' if the call failed, or an InvalidOperationException if the call was cancelled.
            Me.RaiseExceptionIfNecessary
            ' The first result must be a RespuestaLRFRecibidasType or Nothing. Any other type
            ' makes CType throw InvalidCastException, and an empty array makes the indexer throw.
            Return CType(Me.results(0),RespuestaLRFRecibidasType)
        End Get
    End Property
End Class

''' <summary>
''' Completion arguments for the asynchronous AnulacionLRFacturasRecibidas call. They follow the
''' same pattern as the class above, but the result type is RespuestaLRBajaFRecibidasType.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class AnulacionLRFacturasRecibidasCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' Friend constructor. Because it passes the exception and cancelled flag to the base class,
    ''' Result can refuse to return data from a failed or cancelled call.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As RespuestaLRBajaFRecibidasType
        Get
            ' Throws if the operation failed or was cancelled, so no cast is attempted on a
            ' results array that may be incomplete.
            Me.RaiseExceptionIfNecessary
            ' Index 0 holds the cancellation response. Its type is RespuestaLRBajaFRecibidasType,
            ' not one of the RespuestaComunAltaType subclasses.
            Return CType(Me.results(0),RespuestaLRBajaFRecibidasType)
        End Get
    End Property
End Class

''' <summary>
''' Completion arguments for the asynchronous ConsultaLRFacturasRecibidas call, which return a
''' RespuestaConsultaLRFacturasRecibidasType.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class ConsultaLRFacturasRecibidasCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' Stores the results array as passed in, without copying it. The base class keeps the error,
    ''' the cancelled flag and the user state.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As RespuestaConsultaLRFacturasRecibidasType
        Get
            ' Throws on error or cancellation before any result is read.
            Me.RaiseExceptionIfNecessary
            ' Casts the first element of the results array to the query response type. A wrong
            ' type throws InvalidCastException.
            Return CType(Me.results(0),RespuestaConsultaLRFacturasRecibidasType)
        End Get
    End Property
End Class
