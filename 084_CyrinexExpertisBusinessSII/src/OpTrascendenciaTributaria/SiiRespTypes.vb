' Defines the response classes that XmlSerializer reads from the RespuestaSuministro schema
' namespace for SII submissions. RespuestaComunAltaType carries the message-level fields (CSV,
' presentation data, header, overall send state) and lists the seven derived response types with
' XmlInclude, so a value declared as the base can be written or read as any of them. Each derived
' type adds a RespuestaLinea array whose item class depends on the record family. The item classes
' here (RespuestaBienType, RespuestaRecibidaType, RespuestaExpedidaType) each pair an invoice
' identifier with a per-record state, error code and text, CSV and duplicate information.
Imports System.Xml.Serialization
Imports Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.BienesInversionTypes

Namespace OpTrascendenciaTributaria

	''' <summary>
	''' A per-line result for investment-goods records, used as the item type of
	''' RespuestaLRBienesInversionType.RespuestaLinea. Besides the fields common to all line
	''' results, it adds the goods identifier and a liquidation period.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	System.SerializableAttribute(),  _
	System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
	Public Class RespuestaBienType

		''' <summary>
		''' The private fields are never serialized; XmlSerializer works only through the public
		''' properties, so the order of these declarations has no effect on the XML.
		''' </summary>
		Private identificacionBienField As String

		''' <summary>
		''' Holds a nested anonymous type, so the period appears as an inline PeriodoLiquidacion
		''' element with Ejercicio and Periodo children.
		''' </summary>
		Private periodoLiquidacionField As RespuestaBienTypePeriodoLiquidacion

    ''' <summary>
    ''' Uses IDFacturaComunitariaType, not the issued or received invoice identifiers that
    ''' RespuestaExpedidaType and RespuestaRecibidaType use.
    ''' </summary>
    Private iDFacturaField As IDFacturaComunitariaType

    ''' <summary>
    ''' Plain text passed through as is; no length or format check happens here.
    ''' </summary>
    Private refExternaField As String

    ''' <summary>
    ''' The per-record outcome. CodigoErrorRegistro and DescripcionErrorRegistro are separate
    ''' properties, and nothing here checks that they agree with this state.
    ''' </summary>
    Private estadoRegistroField As EstadoRegistroType

    ''' <summary>
    ''' Kept as String even though the XML type is xs:integer (see DataType on the property), so
    ''' callers parse it themselves.
    ''' </summary>
    Private codigoErrorRegistroField As String

    Private descripcionErrorRegistroField As String

    ''' <summary>
    ''' The per-record CSV, separate from the message-level CSV on RespuestaComunAltaType.
    ''' </summary>
    Private cSVField As String

    ''' <summary>
    ''' When Nothing, the RegistroDuplicado element is left out of any serialized output.
    ''' </summary>
    Private registroDuplicadoField As RegistroDuplicadoType

    '''<remarks/>
    Public Property PeriodoLiquidacion() As RespuestaBienTypePeriodoLiquidacion
      Get
        Return Me.periodoLiquidacionField
      End Get
      Set(ByVal value As RespuestaBienTypePeriodoLiquidacion)
        Me.periodoLiquidacionField = value
      End Set
    End Property

    '''<remarks/>
    Public Property IDFactura() As IDFacturaComunitariaType
      Get
        Return Me.iDFacturaField
      End Get
      Set(ByVal value As IDFacturaComunitariaType)
        Me.iDFacturaField = value
      End Set
    End Property

    '''<remarks/>
    Public Property IdentificacionBien() As String
      Get
        Return Me.identificacionBienField
      End Get
      Set(ByVal value As String)
        Me.identificacionBienField = value
      End Set
    End Property

    '''<remarks/>
    Public Property RefExterna() As String
      Get
        Return Me.refExternaField
      End Get
      Set(ByVal value As String)
        Me.refExternaField = value
      End Set
    End Property

    '''<remarks/>
    Public Property EstadoRegistro() As EstadoRegistroType
      Get
        Return Me.estadoRegistroField
      End Get
      Set(ByVal value As EstadoRegistroType)
        Me.estadoRegistroField = value
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>
    Public Property CodigoErrorRegistro() As String
      Get
        ' DataType:="integer" maps the element as xs:integer while the value stays text; for
        ' example, element content 42 is read as the String "42" with no numeric conversion.
        Return Me.codigoErrorRegistroField
      End Get
      Set(ByVal value As String)
        Me.codigoErrorRegistroField = value
      End Set
    End Property

    '''<remarks/>
    Public Property DescripcionErrorRegistro() As String
      Get
        Return Me.descripcionErrorRegistroField
      End Get
      Set(ByVal value As String)
        Me.descripcionErrorRegistroField = value
      End Set
    End Property

    '''<remarks/>
    Public Property CSV() As String
      Get
        Return Me.cSVField
      End Get
      Set(ByVal value As String)
        Me.cSVField = value
      End Set
    End Property

    '''<remarks/>
    Public Property RegistroDuplicado() As RegistroDuplicadoType
      Get
        Return Me.registroDuplicadoField
      End Get
      Set(ByVal value As RegistroDuplicadoType)
        Me.registroDuplicadoField = value
      End Set
    End Property

  End Class

  '''<remarks/>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
  System.SerializableAttribute(), _
  System.Diagnostics.DebuggerStepThroughAttribute(), _
  System.ComponentModel.DesignerCategoryAttribute("code"), _
  System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaBienTypePeriodoLiquidacion

    ''' <summary>
    ''' Kept as String, so any text is accepted with no range check or conversion.
    ''' </summary>
    Private ejercicioField As String

    ''' <summary>
    ''' Paired with Ejercicio; the two are set independently and no consistency check is made here.
    ''' </summary>
    Private periodoField As TipoPeriodoType

    '''<remarks/>
    Public Property Ejercicio() As String
      Get
        Return Me.ejercicioField
      End Get
      Set(ByVal value As String)
        Me.ejercicioField = value
      End Set
    End Property

    '''<remarks/>
    Public Property Periodo() As TipoPeriodoType
      Get
        Return Me.periodoField
      End Get
      Set(ByVal value As TipoPeriodoType)
        Me.periodoField = value
      End Set
    End Property

  End Class

  '''<remarks/>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
  System.SerializableAttribute(), _
  System.Diagnostics.DebuggerStepThroughAttribute(), _
  System.ComponentModel.DesignerCategoryAttribute("code"), _
  System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaRecibidaType

    ''' <summary>
    ''' A received-invoice line result, used by RespuestaLRFRecibidasType. It has the same members
    ''' as RespuestaExpedidaType except for the identifier type.
    ''' </summary>
    Private iDFacturaField As IDFacturaRecibidaType

    Private refExternaField As String

    Private estadoRegistroField As EstadoRegistroType

    ''' <summary>
    ''' Same integer-as-text mapping as the other line results, set by the DataType attribute on the
    ''' property.
    ''' </summary>
    Private codigoErrorRegistroField As String

    Private descripcionErrorRegistroField As String

    Private cSVField As String

    ''' <summary>
    ''' Nothing unless the response reports a duplicate; check for Nothing before reading its
    ''' members.
    ''' </summary>
    Private registroDuplicadoField As RegistroDuplicadoType

    '''<remarks/>
    Public Property IDFactura() As IDFacturaRecibidaType
      Get
        Return Me.iDFacturaField
      End Get
      Set(ByVal value As IDFacturaRecibidaType)
        Me.iDFacturaField = value
      End Set
    End Property

    '''<remarks/>
    Public Property RefExterna() As String
      Get
        Return Me.refExternaField
      End Get
      Set(ByVal value As String)
        Me.refExternaField = value
      End Set
    End Property

    '''<remarks/>
    Public Property EstadoRegistro() As EstadoRegistroType
      Get
        Return Me.estadoRegistroField
      End Get
      Set(ByVal value As EstadoRegistroType)
        Me.estadoRegistroField = value
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>
    Public Property CodigoErrorRegistro() As String
      Get
        Return Me.codigoErrorRegistroField
      End Get
      Set(ByVal value As String)
        Me.codigoErrorRegistroField = value
      End Set
    End Property

    '''<remarks/>
    Public Property DescripcionErrorRegistro() As String
      Get
        Return Me.descripcionErrorRegistroField
      End Get
      Set(ByVal value As String)
        Me.descripcionErrorRegistroField = value
      End Set
    End Property

    '''<remarks/>
    Public Property CSV() As String
      Get
        Return Me.cSVField
      End Get
      Set(ByVal value As String)
        Me.cSVField = value
      End Set
    End Property

    '''<remarks/>
    Public Property RegistroDuplicado() As RegistroDuplicadoType
      Get
        Return Me.registroDuplicadoField
      End Get
      Set(ByVal value As RegistroDuplicadoType)
        Me.registroDuplicadoField = value
      End Set
    End Property

  End Class

  '''<remarks/>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
  System.SerializableAttribute(), _
  System.Diagnostics.DebuggerStepThroughAttribute(), _
  System.ComponentModel.DesignerCategoryAttribute("code"), _
  System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaExpedidaType

    ''' <summary>
    ''' An issued-invoice line result, used by RespuestaLRFEmitidasType; it is identified by
    ''' IDFacturaExpedidaType.
    ''' </summary>
    Private iDFacturaField As IDFacturaExpedidaType

    Private refExternaField As String

    Private estadoRegistroField As EstadoRegistroType

    Private codigoErrorRegistroField As String

    Private descripcionErrorRegistroField As String

    Private cSVField As String

    Private registroDuplicadoField As RegistroDuplicadoType

    '''<remarks/>
    Public Property IDFactura() As IDFacturaExpedidaType
      Get
        Return Me.iDFacturaField
      End Get
      Set(ByVal value As IDFacturaExpedidaType)
        Me.iDFacturaField = value
      End Set
    End Property

    '''<remarks/>
    Public Property RefExterna() As String
      Get
        Return Me.refExternaField
      End Get
      Set(ByVal value As String)
        Me.refExternaField = value
      End Set
    End Property

    '''<remarks/>
    Public Property EstadoRegistro() As EstadoRegistroType
      Get
        Return Me.estadoRegistroField
      End Get
      Set(ByVal value As EstadoRegistroType)
        Me.estadoRegistroField = value
      End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>
    Public Property CodigoErrorRegistro() As String
      Get
        ' The text is returned exactly as deserialized; an absent element leaves Nothing.
        Return Me.codigoErrorRegistroField
      End Get
      Set(ByVal value As String)
        Me.codigoErrorRegistroField = value
      End Set
    End Property

    '''<remarks/>
    Public Property DescripcionErrorRegistro() As String
      Get
        Return Me.descripcionErrorRegistroField
      End Get
      Set(ByVal value As String)
        Me.descripcionErrorRegistroField = value
      End Set
    End Property

    '''<remarks/>
    Public Property CSV() As String
      Get
        Return Me.cSVField
      End Get
      Set(ByVal value As String)
        Me.cSVField = value
      End Set
    End Property

    '''<remarks/>
    Public Property RegistroDuplicado() As RegistroDuplicadoType
      Get
        Return Me.registroDuplicadoField
      End Get
      Set(ByVal value As RegistroDuplicadoType)
        Me.registroDuplicadoField = value
      End Set
    End Property

  End Class

  '''<remarks/>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
  System.SerializableAttribute(),
  System.Diagnostics.DebuggerStepThroughAttribute(),
  System.ComponentModel.DesignerCategoryAttribute("code"),
  System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd"),
  System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLROperacionesSegurosType)),
  System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRFEmitidasType)),
  System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRFRecibidasType)),
  System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBienesInversionType)),
  System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRIMetalicoType)),
  System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRAgenciasViajesType)),
  System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLROComunitariasType))>
  Public Class RespuestaComunAltaType

    ''' <summary>
    ''' XmlInclude on this class registers all seven RespuestaLR subclasses. Serializing a
    ''' base-typed reference that holds an unregistered subclass makes XmlSerializer throw
    ''' InvalidOperationException, so any new subclass must be added to that list. This CSV applies
    ''' to the whole message.
    ''' </summary>
    Private cSVField As String

    ''' <summary>
    ''' Presentation data for the whole submission, shared by every response subclass.
    ''' </summary>
    Private datosPresentacionField As DatosPresentacionType

    ''' <summary>
    ''' Reuses CabeceraSii, the same header class that SuministroInformacion sends.
    ''' </summary>
    Private cabeceraField As CabeceraSii

    ''' <summary>
    ''' The overall send state; each line's own state is in the EstadoRegistro of the items in its
    ''' RespuestaLinea array.
    ''' </summary>
    Private estadoEnvioField As EstadoEnvioType

    '''<remarks/>
    Public Property CSV() As String
      Get
        Return Me.cSVField
      End Get
      Set(ByVal value As String)
        Me.cSVField = value
      End Set
    End Property

    '''<remarks/>
    Public Property DatosPresentacion() As DatosPresentacionType
      Get
        Return Me.datosPresentacionField
      End Get
      Set(ByVal value As DatosPresentacionType)
        Me.datosPresentacionField = value
      End Set
    End Property

    '''<remarks/>
    Public Property Cabecera() As CabeceraSii
      Get
        Return Me.cabeceraField
      End Get
      Set(ByVal value As CabeceraSii)
        Me.cabeceraField = value
      End Set
    End Property

    ''' <summary>
    ''' It has no attribute override, so it maps to an EstadoEnvio element after the other inherited
    ''' members.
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

  '''<remarks/>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
  System.SerializableAttribute(),
  System.Diagnostics.DebuggerStepThroughAttribute(),
  System.ComponentModel.DesignerCategoryAttribute("code"),
  System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")>
  Public Class RespuestaLROperacionesSegurosType
    Inherits RespuestaComunAltaType

    ''' <summary>
    ''' The line results for insurance operations.
    ''' SuministroLROperacionesSegurosCompletedEventArgs.Result returns this class.
    ''' </summary>
    Private respuestaLineaField() As RespuestaOperacionesSegurosType

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>
    Public Property RespuestaLinea() As RespuestaOperacionesSegurosType()
      Get
        Return Me.respuestaLineaField
      End Get
      Set(ByVal value As RespuestaOperacionesSegurosType())
        Me.respuestaLineaField = value
      End Set
    End Property
  End Class

  '''<remarks/>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
  System.SerializableAttribute(),
  System.Diagnostics.DebuggerStepThroughAttribute(),
  System.ComponentModel.DesignerCategoryAttribute("code"),
  System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")>
  Public Class RespuestaLRAgenciasViajesType
    Inherits RespuestaComunAltaType

    ''' <summary>
    ''' The line results for the travel-agency submission, returned by
    ''' SuministroLRAgenciasViajesCompletedEventArgs.Result.
    ''' </summary>
    Private respuestaLineaField() As RespuestaAgenciasViajesType

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>
    Public Property RespuestaLinea() As RespuestaAgenciasViajesType()
      Get
        Return Me.respuestaLineaField
      End Get
      Set(ByVal value As RespuestaAgenciasViajesType())
        Me.respuestaLineaField = value
      End Set
    End Property
  End Class

  '''<remarks/>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
  System.SerializableAttribute(),
  System.Diagnostics.DebuggerStepThroughAttribute(),
  System.ComponentModel.DesignerCategoryAttribute("code"),
  System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")>
  Public Class RespuestaLRIMetalicoType
    Inherits RespuestaComunAltaType

    ''' <summary>
    ''' The line results for cash payments. SuministroLRCobrosMetalicoCompletedEventArgs.Result
    ''' casts to this class.
    ''' </summary>
    Private respuestaLineaField() As RespuestaMetalicoType

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>
    Public Property RespuestaLinea() As RespuestaMetalicoType()
      Get
        Return Me.respuestaLineaField
      End Get
      Set(ByVal value As RespuestaMetalicoType())
        Me.respuestaLineaField = value
      End Set
    End Property
  End Class

  '''<remarks/>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
  System.SerializableAttribute(),
  System.Diagnostics.DebuggerStepThroughAttribute(),
  System.ComponentModel.DesignerCategoryAttribute("code"),
  System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")>
  Public Class RespuestaLROComunitariasType
    Inherits RespuestaComunAltaType

    ''' <summary>
    ''' The line results for community operations, stored as RespuestaComunitariaType items. Like
    ''' every other RespuestaLinea array, it is Nothing until it is set or deserialized.
    ''' </summary>
    Private respuestaLineaField() As RespuestaComunitariaType

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>
    Public Property RespuestaLinea() As RespuestaComunitariaType()
      Get
        Return Me.respuestaLineaField
      End Get
      Set(ByVal value As RespuestaComunitariaType())
        Me.respuestaLineaField = value
      End Set
    End Property
  End Class

End Namespace
