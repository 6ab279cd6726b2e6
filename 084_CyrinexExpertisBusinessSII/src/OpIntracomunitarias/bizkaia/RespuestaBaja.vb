' Defines the XML shapes that XmlSerializer reads and writes for the replies to deletion batches,
' which is why every class holds only fields and plain get/set properties and no logic.
' RespuestaComunBajaType holds the batch-level data: the copied header, the presenter data, the
' overall send status and the batch CSV. Each RespuestaLRBaja… subclass adds one RespuestaLinea
' array whose item type carries one record's key, status, error code, error text and, for most
' kinds, its own CSV. The per-line and helper classes nest inside one another in that way. Every
' field stays Nothing or its default until a caller sets it or the deserializer fills it.
Option Compare Text
Option Explicit On
Option Strict On

Namespace OpIntracomunitarias.bizkaia

''' <summary>
''' Per-line result of deleting an intra-community operation record. XmlSerializer writes and reads
''' the elements in property declaration order, so reordering these properties changes the XML and
''' can fail validation against a sequence-based schema. Serializable allows the type to go through
''' binary or remoting serialization as well. DebuggerStepThrough makes the debugger skip these
''' accessors.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
Public Class RespuestaComunitariaBajaType

    ''' <summary>
    ''' Key of the record this line answers, echoed back so the caller can match the line to what it
    ''' sent. Its members are defined elsewhere.
    ''' </summary>
    Private iDFacturaField As IDFacturaComunitariaType

    ''' <summary>
    ''' Reference echoed from the submitted record. It is Nothing when the reply omits the element,
    ''' and in that case no element is written on re-serialization.
    ''' </summary>
    Private refExternaField As String

    ''' <summary>
    ''' Per-line status. Read it together with CodigoErrorRegistro and DescripcionErrorRegistro,
    ''' which carry the details when the line is not accepted.
    ''' </summary>
    Private estadoRegistroField As EstadoRegistroType

    ''' <summary>
    ''' Kept as a string because the property maps to xs:integer. The digits pass through unchanged
    ''' and with no size limit, so callers that need a number must parse it themselves and handle
    ''' Nothing when the reply has no error.
    ''' </summary>
    Private codigoErrorRegistroField As String

    Private descripcionErrorRegistroField As String

    Private cSVField As String

    Public Property IDFactura() As IDFacturaComunitariaType
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaComunitariaType)
            Me.iDFacturaField = value
        End Set
    End Property

    Public Property RefExterna() As String
        Get
            Return Me.refExternaField
        End Get
        Set(ByVal value As String)
            Me.refExternaField = value
        End Set
    End Property

    Public Property EstadoRegistro() As EstadoRegistroType
        Get
            Return Me.estadoRegistroField
        End Get
        Set(ByVal value As EstadoRegistroType)
            Me.estadoRegistroField = value
        End Set
    End Property

    ''' <summary>
    ''' DataType "integer" makes the serializer treat the text as an xs:integer rather than a free
    ''' string. Changing the property type to a numeric type would also require dropping or
    ''' adjusting this attribute.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property CodigoErrorRegistro() As String
        Get
            Return Me.codigoErrorRegistroField
        End Get
        Set(ByVal value As String)
            Me.codigoErrorRegistroField = value
        End Set
    End Property

    Public Property DescripcionErrorRegistro() As String
        Get
            Return Me.descripcionErrorRegistroField
        End Get
        Set(ByVal value As String)
            Me.descripcionErrorRegistroField = value
        End Set
    End Property

    ''' <summary>
    ''' The CSV for this single line, separate from the batch-level CSV on RespuestaComunBajaType.
    ''' Nothing when the reply has no element for it.
    ''' </summary>
    Public Property CSV() As String
        Get
            Return Me.cSVField
        End Get
        Set(ByVal value As String)
            Me.cSVField = value
        End Set
    End Property
End Class

''' <summary>
''' Per-line result for deleting an investment-asset record. It differs from the other line types by
''' having a settlement period and an asset identification ahead of the invoice key. As elsewhere,
''' XML element order follows this property order.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
Public Class RespuestaBienBajaType

    ''' <summary>
    ''' Nested period block. Its class is an anonymous schema type, so only the element name
    ''' PeriodoLiquidacion appears in the XML, not the class name.
    ''' </summary>
    Private periodoLiquidacionField As RespuestaBienBajaTypePeriodoLiquidacion

    Private iDFacturaField As IDFacturaComunitariaType

    ''' <summary>
    ''' Identifies the asset within the invoice. Kept as plain text and never validated here.
    ''' </summary>
    Private identificacionBienField As String

    Private refExternaField As String

    Private estadoRegistroField As EstadoRegistroType

    Private codigoErrorRegistroField As String

    Private descripcionErrorRegistroField As String

    Private cSVField As String

    ''' <summary>
    ''' Nothing when the reply has no period element. Callers must check for Nothing before reading
    ''' Ejercicio or Periodo.
    ''' </summary>
    Public Property PeriodoLiquidacion() As RespuestaBienBajaTypePeriodoLiquidacion
        Get
            Return Me.periodoLiquidacionField
        End Get
        Set(ByVal value As RespuestaBienBajaTypePeriodoLiquidacion)
            Me.periodoLiquidacionField = value
        End Set
    End Property

    Public Property IDFactura() As IDFacturaComunitariaType
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaComunitariaType)
            Me.iDFacturaField = value
        End Set
    End Property

    ''' <summary>
    ''' Together with IDFactura, this identifies which asset line the result refers to, because one
    ''' invoice can carry several assets.
    ''' </summary>
    Public Property IdentificacionBien() As String
        Get
            Return Me.identificacionBienField
        End Get
        Set(ByVal value As String)
            Me.identificacionBienField = value
        End Set
    End Property

    Public Property RefExterna() As String
        Get
            Return Me.refExternaField
        End Get
        Set(ByVal value As String)
            Me.refExternaField = value
        End Set
    End Property

    Public Property EstadoRegistro() As EstadoRegistroType
        Get
            Return Me.estadoRegistroField
        End Get
        Set(ByVal value As EstadoRegistroType)
            Me.estadoRegistroField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property CodigoErrorRegistro() As String
        Get
            Return Me.codigoErrorRegistroField
        End Get
        Set(ByVal value As String)
            Me.codigoErrorRegistroField = value
        End Set
    End Property

    Public Property DescripcionErrorRegistro() As String
        Get
            Return Me.descripcionErrorRegistroField
        End Get
        Set(ByVal value As String)
            Me.descripcionErrorRegistroField = value
        End Set
    End Property

    Public Property CSV() As String
        Get
            Return Me.cSVField
        End Get
        Set(ByVal value As String)
            Me.cSVField = value
        End Set
    End Property
End Class

''' <summary>
''' AnonymousType:=True ties this class to a complex type declared inline under the
''' PeriodoLiquidacion element. Renaming the class does not change the XML, but using it under
''' another element name would not match the schema.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
Public Class RespuestaBienBajaTypePeriodoLiquidacion

    ''' <summary>
    ''' The fiscal year is held as text, so leading zeros and any formatting from the reply survive.
    ''' No numeric range is enforced.
    ''' </summary>
    Private ejercicioField As String

    ''' <summary>
    ''' Period code. The allowed values come from TipoPeriodoType, which is defined elsewhere.
    ''' </summary>
    Private periodoField As TipoPeriodoType

    Public Property Ejercicio() As String
        Get
            Return Me.ejercicioField
        End Get
        Set(ByVal value As String)
            Me.ejercicioField = value
        End Set
    End Property

    Public Property Periodo() As TipoPeriodoType
        Get
            Return Me.periodoField
        End Get
        Set(ByVal value As TipoPeriodoType)
            Me.periodoField = value
        End Set
    End Property
End Class

''' <summary>
''' Per-line result for deleting a received-invoice record. It has the same fields as the
''' intra-community line, except that the key type is IDFacturaRecibidaNombreBCType.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
Public Class RespuestaRecibidaBajaType

    ''' <summary>
    ''' Key type of the received-invoice variant. It is distinct from the issued-invoice key type,
    ''' so lines of the two kinds cannot share a key object.
    ''' </summary>
    Private iDFacturaField As IDFacturaRecibidaNombreBCType

    Private refExternaField As String

    Private estadoRegistroField As EstadoRegistroType

    ''' <summary>
    ''' Digits of the xs:integer error code, or Nothing when the line has no error.
    ''' </summary>
    Private codigoErrorRegistroField As String

    Private descripcionErrorRegistroField As String

    Private cSVField As String

    ''' <summary>
    ''' Matching a line to its request depends on comparing this key with the one the caller sent.
    ''' The reply order is not relied on anywhere in these classes.
    ''' </summary>
    Public Property IDFactura() As IDFacturaRecibidaNombreBCType
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaRecibidaNombreBCType)
            Me.iDFacturaField = value
        End Set
    End Property

    Public Property RefExterna() As String
        Get
            Return Me.refExternaField
        End Get
        Set(ByVal value As String)
            Me.refExternaField = value
        End Set
    End Property

    Public Property EstadoRegistro() As EstadoRegistroType
        Get
            Return Me.estadoRegistroField
        End Get
        Set(ByVal value As EstadoRegistroType)
            Me.estadoRegistroField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property CodigoErrorRegistro() As String
        Get
            Return Me.codigoErrorRegistroField
        End Get
        Set(ByVal value As String)
            Me.codigoErrorRegistroField = value
        End Set
    End Property

    Public Property DescripcionErrorRegistro() As String
        Get
            Return Me.descripcionErrorRegistroField
        End Get
        Set(ByVal value As String)
            Me.descripcionErrorRegistroField = value
        End Set
    End Property

    Public Property CSV() As String
        Get
            Return Me.cSVField
        End Get
        Set(ByVal value As String)
            Me.cSVField = value
        End Set
    End Property
End Class

''' <summary>
''' Per-line result for deleting an issued-invoice record. It carries the same six values as the
''' received-invoice line, keyed by IDFacturaExpedidaType.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
Public Class RespuestaExpedidaBajaType

    ''' <summary>
    ''' Issued-invoice key. Its inner structure is defined elsewhere.
    ''' </summary>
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
        Set(ByVal value As IDFacturaExpedidaType)
            Me.iDFacturaField = value
        End Set
    End Property

    Public Property RefExterna() As String
        Get
            Return Me.refExternaField
        End Get
        Set(ByVal value As String)
            Me.refExternaField = value
        End Set
    End Property

    Public Property EstadoRegistro() As EstadoRegistroType
        Get
            Return Me.estadoRegistroField
        End Get
        Set(ByVal value As EstadoRegistroType)
            Me.estadoRegistroField = value
        End Set
    End Property

    ''' <summary>
    ''' Same xs:integer mapping as the other error-code properties. The value stays a string so
    ''' large or zero-padded codes round-trip unchanged.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property CodigoErrorRegistro() As String
        Get
            Return Me.codigoErrorRegistroField
        End Get
        Set(ByVal value As String)
            Me.codigoErrorRegistroField = value
        End Set
    End Property

    Public Property DescripcionErrorRegistro() As String
        Get
            Return Me.descripcionErrorRegistroField
        End Get
        Set(ByVal value As String)
            Me.descripcionErrorRegistroField = value
        End Set
    End Property

    ''' <summary>
    ''' Line-level CSV. Nothing when the element is absent.
    ''' </summary>
    Public Property CSV() As String
        Get
            Return Me.cSVField
        End Get
        Set(ByVal value As String)
            Me.cSVField = value
        End Set
    End Property
End Class

''' <summary>
''' Per-line result for deleting a payment attached to a received invoice. Unlike the other line
''' types it has no RefExterna and no CSV, so a reply to this kind of batch carries a CSV only at
''' batch level.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
Public Class RespuestaRecibidaPagoType

    ''' <summary>
    ''' Key of the received invoice whose payment this line answers. It reuses the received-invoice
    ''' key type.
    ''' </summary>
    Private iDFacturaField As IDFacturaRecibidaNombreBCType

    Private estadoRegistroField As EstadoRegistroType

    Private codigoErrorRegistroField As String

    Private descripcionErrorRegistroField As String

    Public Property IDFactura() As IDFacturaRecibidaNombreBCType
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaRecibidaNombreBCType)
            Me.iDFacturaField = value
        End Set
    End Property

    Public Property EstadoRegistro() As EstadoRegistroType
        Get
            Return Me.estadoRegistroField
        End Get
        Set(ByVal value As EstadoRegistroType)
            Me.estadoRegistroField = value
        End Set
    End Property

    ''' <summary>
    ''' Digits of the xs:integer error code, left unparsed.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property CodigoErrorRegistro() As String
        Get
            Return Me.codigoErrorRegistroField
        End Get
        Set(ByVal value As String)
            Me.codigoErrorRegistroField = value
        End Set
    End Property

    Public Property DescripcionErrorRegistro() As String
        Get
            Return Me.descripcionErrorRegistroField
        End Get
        Set(ByVal value As String)
            Me.descripcionErrorRegistroField = value
        End Set
    End Property

End Class

''' <summary>
''' Base of every batch reply. The XmlInclude list names all eight subclasses so that XmlSerializer
''' can map an xsi:type in the XML to the right subclass, and can serialize a subclass instance held
''' through a base-typed reference. A new subclass needs its own XmlInclude here, or those cases
''' throw at runtime.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd"), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaBienesInversionType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFEmitidasType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFRecibidasType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFRecibidasPagosType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaAgenciasViajesType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaIMetalicoType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaOperacionesSegurosType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaOComunitariasType))> _
Public Class RespuestaComunBajaType

    ''' <summary>
    ''' CSV for the whole batch, distinct from the per-line CSV values. Nothing when the reply has
    ''' none.
    ''' </summary>
    Private cSVField As String

    ''' <summary>
    ''' Who submitted and when, as reported back in the reply. Its child elements use the
    ''' SuministroInformacion namespace, not this response namespace.
    ''' </summary>
    Private datosPresentacionField As DatosPresentacionType

    ''' <summary>
    ''' Header echoed from the request. It uses the same CabeceraSiiBaja class as
    ''' SuministroInformacionBaja, so a change to that class affects both requests and replies.
    ''' </summary>
    Private cabeceraField As CabeceraSiiBaja

    ''' <summary>
    ''' Overall status of the batch. Individual lines can still carry their own status and error
    ''' values, so callers must check both this value and each RespuestaLinea entry.
    ''' </summary>
    Private estadoEnvioField As EstadoEnvioType

    Public Property CSV() As String
        Get
            Return Me.cSVField
        End Get
        Set(ByVal value As String)
            Me.cSVField = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing when the reply omits presenter data. XmlSerializer leaves the reference unset in
    ''' that case.
    ''' </summary>
    Public Property DatosPresentacion() As DatosPresentacionType
        Get
            Return Me.datosPresentacionField
        End Get
        Set(ByVal value As DatosPresentacionType)
            Me.datosPresentacionField = value
        End Set
    End Property

    Public Property Cabecera() As CabeceraSiiBaja
        Get
            Return Me.cabeceraField
        End Get
        Set(ByVal value As CabeceraSiiBaja)
            Me.cabeceraField = value
        End Set
    End Property

    ''' <summary>
    ''' Serialized after CSV, DatosPresentacion and Cabecera. Subclass elements such as
    ''' RespuestaLinea are written after all of these, because XmlSerializer emits base-class
    ''' members first.
    ''' </summary>
    Public Property EstadoEnvio() As EstadoEnvioType
        Get
            Return Me.estadoEnvioField
        End Get
        Set(ByVal value As EstadoEnvioType)
            Me.estadoEnvioField = value
        End Set
    End Property
End Class

''' <summary>
''' Presenter details. This type is in the SuministroInformacion namespace, so its children are
''' qualified differently from the response elements that contain it.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
Public Class DatosPresentacionType

    ''' <summary>
    ''' Tax id of the presenter, kept as text with no format check.
    ''' </summary>
    Private nIFPresentadorField As String

    ''' <summary>
    ''' Timestamp kept as the raw text from the reply. It is never parsed into a date here, so any
    ''' conversion and time-zone handling are the caller's job.
    ''' </summary>
    Private timestampPresentacionField As String

    Public Property NIFPresentador() As String
        Get
            Return Me.nIFPresentadorField
        End Get
        Set(ByVal value As String)
            Me.nIFPresentadorField = value
        End Set
    End Property

    Public Property TimestampPresentacion() As String
        Get
            Return Me.timestampPresentacionField
        End Get
        Set(ByVal value As String)
            Me.timestampPresentacionField = value
        End Set
    End Property
End Class

''' <summary>
''' Batch header shared by request and reply. Element order is IDVersionSii, then Titular.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
Public Class CabeceraSiiBaja

    ''' <summary>
    ''' Schema version value. Its allowed values come from VersionSiiType, which is defined
    ''' elsewhere.
    ''' </summary>
    Private iDVersionSiiField As VersionSiiType

    ''' <summary>
    ''' The holder of the records. Its class is the Spanish-only person or entity variant, which has
    ''' a NIF field and no foreign id.
    ''' </summary>
    Private titularField As PersonaFisicaJuridicaESType

    Public Property IDVersionSii() As VersionSiiType
        Get
            Return Me.iDVersionSiiField
        End Get
        Set(ByVal value As VersionSiiType)
            Me.iDVersionSiiField = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing when absent. Callers must check before reading NombreRazon or NIF.
    ''' </summary>
    Public Property Titular() As PersonaFisicaJuridicaESType
        Get
            Return Me.titularField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaESType)
            Me.titularField = value
        End Set
    End Property
End Class

''' <summary>
''' Name plus tax ids of a person or entity. The elements go in the order NombreRazon,
''' NIFRepresentante, NIF, and that order must match the schema sequence.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
Public Class PersonaFisicaJuridicaESType

    Private nombreRazonField As String

    ''' <summary>
    ''' Representative's tax id. It is Nothing and omitted from the XML when no representative is
    ''' given.
    ''' </summary>
    Private nIFRepresentanteField As String

    ''' <summary>
    ''' Holder's own tax id, kept as text. No checksum or format check is made here.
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

    Public Property NIFRepresentante() As String
        Get
            Return Me.nIFRepresentanteField
        End Get
        Set(ByVal value As String)
            Me.nIFRepresentanteField = value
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

''' <summary>
''' Batch reply for deleting insurance-operation records. It inherits all batch-level fields and
''' adds the per-line results.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
Public Class RespuestaLRBajaOperacionesSegurosType
    Inherits RespuestaComunBajaType

    ''' <summary>
    ''' Backing array for the line results. It is Nothing, not an empty array, when the reply
    ''' contains no RespuestaLinea elements.
    ''' </summary>
    Private respuestaLineaField() As RespuestaOperacionesSegurosBajaType

    ''' <summary>
    ''' XmlElement("RespuestaLinea") makes each array item a repeated sibling element with no
    ''' wrapper element. On output, a Nothing or empty array writes no lines at all.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
    Public Property RespuestaLinea() As RespuestaOperacionesSegurosBajaType()
        Get
            Return Me.respuestaLineaField
        End Get
        Set(ByVal value As RespuestaOperacionesSegurosBajaType())
            Me.respuestaLineaField = value
        End Set
    End Property
End Class

''' <summary>
''' Batch reply for deleting travel-agency records. It follows the same base-plus-lines pattern.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
Public Class RespuestaLRBajaAgenciasViajesType
    Inherits RespuestaComunBajaType

    Private respuestaLineaField() As RespuestaAgenciasViajesBajaType

    ''' <summary>
    ''' Each item is one RespuestaLinea element in reply order. Callers must guard against Nothing
    ''' before iterating.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
    Public Property RespuestaLinea() As RespuestaAgenciasViajesBajaType()
        Get
            Return Me.respuestaLineaField
        End Get
        Set(ByVal value As RespuestaAgenciasViajesBajaType())
            Me.respuestaLineaField = value
        End Set
    End Property
End Class

''' <summary>
''' Batch reply for deleting cash-payment records.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
Public Class RespuestaLRBajaIMetalicoType
    Inherits RespuestaComunBajaType

    ''' <summary>
    ''' Line item type for cash records. Its fields are defined elsewhere.
    ''' </summary>
    Private respuestaLineaField() As RespuestaMetalicoBajaType

    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
    Public Property RespuestaLinea() As RespuestaMetalicoBajaType()
        Get
            Return Me.respuestaLineaField
        End Get
        Set(ByVal value As RespuestaMetalicoBajaType())
            Me.respuestaLineaField = value
        End Set
    End Property
End Class

''' <summary>
''' Batch reply for deleting intra-community operation records. Its lines are
''' RespuestaComunitariaBajaType.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
Public Class RespuestaLRBajaOComunitariasType
    Inherits RespuestaComunBajaType

    Private respuestaLineaField() As RespuestaComunitariaBajaType

    ''' <summary>
    ''' Unwrapped repeated element. A reply with three results yields an array of length three. A
    ''' reply with none leaves the property Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
    Public Property RespuestaLinea() As RespuestaComunitariaBajaType()
        Get
            Return Me.respuestaLineaField
        End Get
        Set(ByVal value As RespuestaComunitariaBajaType())
            Me.respuestaLineaField = value
        End Set
    End Property
End Class

''' <summary>
''' Batch reply for deleting investment-asset records. Its lines carry a period and an asset
''' identification.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
Public Class RespuestaLRBajaBienesInversionType
    Inherits RespuestaComunBajaType

    ''' <summary>
    ''' Array of RespuestaBienBajaType. One invoice can appear in several items, one per asset.
    ''' </summary>
    Private respuestaLineaField() As RespuestaBienBajaType

    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
    Public Property RespuestaLinea() As RespuestaBienBajaType()
        Get
            Return Me.respuestaLineaField
        End Get
        Set(ByVal value As RespuestaBienBajaType())
            Me.respuestaLineaField = value
        End Set
    End Property
End Class

''' <summary>
''' Batch reply for deleting received-invoice records.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
Public Class RespuestaLRBajaFRecibidasType
    Inherits RespuestaComunBajaType

    Private respuestaLineaField() As RespuestaRecibidaBajaType

    ''' <summary>
    ''' Unwrapped RespuestaLinea list of received-invoice results. Nothing when the reply has none.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
    Public Property RespuestaLinea() As RespuestaRecibidaBajaType()
        Get
            Return Me.respuestaLineaField
        End Get
        Set(ByVal value As RespuestaRecibidaBajaType())
            Me.respuestaLineaField = value
        End Set
    End Property
End Class

''' <summary>
''' Batch reply for deleting issued-invoice records.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
Public Class RespuestaLRBajaFEmitidasType
    Inherits RespuestaComunBajaType

    Private respuestaLineaField() As RespuestaExpedidaBajaType

    ''' <summary>
    ''' Unwrapped RespuestaLinea list of issued-invoice results, in the order the reply lists them.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
    Public Property RespuestaLinea() As RespuestaExpedidaBajaType()
        Get
            Return Me.respuestaLineaField
        End Get
        Set(ByVal value As RespuestaExpedidaBajaType())
            Me.respuestaLineaField = value
        End Set
    End Property
End Class

''' <summary>
''' Batch reply for deleting payments on received invoices. Because its lines carry no CSV, the
''' batch CSV is the only one available.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
Public Class RespuestaLRBajaFRecibidasPagosType
    Inherits RespuestaComunBajaType

    Private respuestaLineaField() As RespuestaRecibidaPagoType

    ''' <summary>
    ''' Each item holds only a key, a status and the error details. Nothing when no lines are
    ''' present.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
    Public Property RespuestaLinea() As RespuestaRecibidaPagoType()
        Get
            Return Me.respuestaLineaField
        End Get
        Set(ByVal value As RespuestaRecibidaPagoType())
            Me.respuestaLineaField = value
        End Set
    End Property
End Class

''' <summary>
''' Holds only the deletion header. It is the request-side counterpart that shares CabeceraSiiBaja
''' with the replies, and it is in the SuministroInformacion namespace.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
Public Class SuministroInformacionBaja

    Private cabeceraField As CabeceraSiiBaja

    Public Property Cabecera() As CabeceraSiiBaja
        Get
            Return Me.cabeceraField
        End Get
        Set(ByVal value As CabeceraSiiBaja)
            Me.cabeceraField = value
        End Set
    End Property
End Class

''' <summary>
''' Per-line result for an insurance-operation record. It holds a counterparty, an operation key and
''' a nested duplicate-record block in addition to the usual status and error fields. This type is
''' used by no RespuestaLRBaja class in this file.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
Public Class RespuestaOperacionesSegurosType

    ''' <summary>
    ''' Period block, mapped through an anonymous nested type.
    ''' </summary>
    Private periodoLiquidacionField As RespuestaOperacionesSegurosTypePeriodoLiquidacion

    ''' <summary>
    ''' Counterparty of the operation. It uses PersonaFisicaJuridicaType, which is a different class
    ''' from the Spanish-only PersonaFisicaJuridicaESType used for the header holder.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType

    ''' <summary>
    ''' Operation key. Its allowed values come from ClaveOperacionType.
    ''' </summary>
    Private claveOperacionField As ClaveOperacionType

    Private estadoRegistroField As EstadoRegistroType

    Private codigoErrorRegistroField As String

    Private descripcionErrorRegistroField As String

    Private cSVField As String

    ''' <summary>
    ''' Present only when the reply reports this record as already existing. Otherwise it stays
    ''' Nothing, so callers must check before reading its fields.
    ''' </summary>
    Private registroDuplicadoField As RegistroDuplicadoType

    Public Property PeriodoLiquidacion() As RespuestaOperacionesSegurosTypePeriodoLiquidacion
        Get
            Return Me.periodoLiquidacionField
        End Get
        Set(ByVal value As RespuestaOperacionesSegurosTypePeriodoLiquidacion)
            Me.periodoLiquidacionField = value
        End Set
    End Property

    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaType)
            Me.contraparteField = value
        End Set
    End Property

    Public Property ClaveOperacion() As ClaveOperacionType
        Get
            Return Me.claveOperacionField
        End Get
        Set(ByVal value As ClaveOperacionType)
            Me.claveOperacionField = value
        End Set
    End Property

    Public Property EstadoRegistro() As EstadoRegistroType
        Get
            Return Me.estadoRegistroField
        End Get
        Set(ByVal value As EstadoRegistroType)
            Me.estadoRegistroField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property CodigoErrorRegistro() As String
        Get
            Return Me.codigoErrorRegistroField
        End Get
        Set(ByVal value As String)
            Me.codigoErrorRegistroField = value
        End Set
    End Property

    Public Property DescripcionErrorRegistro() As String
        Get
            Return Me.descripcionErrorRegistroField
        End Get
        Set(ByVal value As String)
            Me.descripcionErrorRegistroField = value
        End Set
    End Property

    Public Property CSV() As String
        Get
            Return Me.cSVField
        End Get
        Set(ByVal value As String)
            Me.cSVField = value
        End Set
    End Property

    ''' <summary>
    ''' Written last, after CSV, following the declaration order.
    ''' </summary>
    Public Property RegistroDuplicado() As RegistroDuplicadoType
        Get
            Return Me.registroDuplicadoField
        End Get
        Set(ByVal value As RegistroDuplicadoType)
            Me.registroDuplicadoField = value
        End Set
    End Property
End Class

''' <summary>
''' Anonymous period type for the insurance line. It has the same shape as the other
''' PeriodoLiquidacion classes but is a separate type, so instances of one cannot be assigned to
''' another.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
Public Class RespuestaOperacionesSegurosTypePeriodoLiquidacion

    Private ejercicioField As String

    Private periodoField As TipoPeriodoType

    Public Property Ejercicio() As String
        Get
            Return Me.ejercicioField
        End Get
        Set(ByVal value As String)
            Me.ejercicioField = value
        End Set
    End Property

    Public Property Periodo() As TipoPeriodoType
        Get
            Return Me.periodoField
        End Get
        Set(ByVal value As TipoPeriodoType)
            Me.periodoField = value
        End Set
    End Property
End Class

''' <summary>
''' Status and error of an existing record that a submitted line was found to duplicate. It uses
''' EstadoRegistroSIIType rather than EstadoRegistroType, so the two status properties are not
''' interchangeable.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
Public Class RegistroDuplicadoType

    ''' <summary>
    ''' Status of the stored record, as opposed to the status of the line being answered.
    ''' </summary>
    Private estadoRegistroField As EstadoRegistroSIIType

    Private codigoErrorRegistroField As String

    Private descripcionErrorRegistroField As String

    Public Property EstadoRegistro() As EstadoRegistroSIIType
        Get
            Return Me.estadoRegistroField
        End Get
        Set(ByVal value As EstadoRegistroSIIType)
            Me.estadoRegistroField = value
        End Set
    End Property

    ''' <summary>
    ''' xs:integer carried as a string, like the line-level error codes.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property CodigoErrorRegistro() As String
        Get
            Return Me.codigoErrorRegistroField
        End Get
        Set(ByVal value As String)
            Me.codigoErrorRegistroField = value
        End Set
    End Property

    Public Property DescripcionErrorRegistro() As String
        Get
            Return Me.descripcionErrorRegistroField
        End Get
        Set(ByVal value As String)
            Me.descripcionErrorRegistroField = value
        End Set
    End Property
End Class

''' <summary>
''' Per-line result for a travel-agency record. It has the same fields as the insurance line except
''' that it has no ClaveOperacion.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
Public Class RespuestaAgenciasViajesType

    Private periodoLiquidacionField As RespuestaAgenciasViajesTypePeriodoLiquidacion

    ''' <summary>
    ''' Counterparty of the travel-agency operation, using the generic person or entity type.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType

    Private estadoRegistroField As EstadoRegistroType

    Private codigoErrorRegistroField As String

    Private descripcionErrorRegistroField As String

    Private cSVField As String

    ''' <summary>
    ''' Duplicate-record details. Nothing unless the reply includes them.
    ''' </summary>
    Private registroDuplicadoField As RegistroDuplicadoType

    Public Property PeriodoLiquidacion() As RespuestaAgenciasViajesTypePeriodoLiquidacion
        Get
            Return Me.periodoLiquidacionField
        End Get
        Set(ByVal value As RespuestaAgenciasViajesTypePeriodoLiquidacion)
            Me.periodoLiquidacionField = value
        End Set
    End Property

    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaType)
            Me.contraparteField = value
        End Set
    End Property

    Public Property EstadoRegistro() As EstadoRegistroType
        Get
            Return Me.estadoRegistroField
        End Get
        Set(ByVal value As EstadoRegistroType)
            Me.estadoRegistroField = value
        End Set
    End Property

    ''' <summary>
    ''' Digits of the error code, left as text for the caller to parse.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property CodigoErrorRegistro() As String
        Get
            Return Me.codigoErrorRegistroField
        End Get
        Set(ByVal value As String)
            Me.codigoErrorRegistroField = value
        End Set
    End Property

    Public Property DescripcionErrorRegistro() As String
        Get
            Return Me.descripcionErrorRegistroField
        End Get
        Set(ByVal value As String)
            Me.descripcionErrorRegistroField = value
        End Set
    End Property

    Public Property CSV() As String
        Get
            Return Me.cSVField
        End Get
        Set(ByVal value As String)
            Me.cSVField = value
        End Set
    End Property

    ''' <summary>
    ''' Serialized after CSV. Callers should read it only when it is not Nothing.
    ''' </summary>
    Public Property RegistroDuplicado() As RegistroDuplicadoType
        Get
            Return Me.registroDuplicadoField
        End Get
        Set(ByVal value As RegistroDuplicadoType)
            Me.registroDuplicadoField = value
        End Set
    End Property
End Class

''' <summary>
''' Anonymous period type for the travel-agency line. It is a distinct class from the other period
''' types even though the fields match.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
Public Class RespuestaAgenciasViajesTypePeriodoLiquidacion

    ''' <summary>
    ''' Fiscal year as raw text, with no range check.
    ''' </summary>
    Private ejercicioField As String

    ''' <summary>
    ''' Period code from TipoPeriodoType.
    ''' </summary>
    Private periodoField As TipoPeriodoType

    Public Property Ejercicio() As String
        Get
            Return Me.ejercicioField
        End Get
        Set(ByVal value As String)
            Me.ejercicioField = value
        End Set
    End Property

    Public Property Periodo() As TipoPeriodoType
        Get
            Return Me.periodoField
        End Get
        Set(ByVal value As TipoPeriodoType)
            Me.periodoField = value
        End Set
    End Property
End Class
End Namespace
