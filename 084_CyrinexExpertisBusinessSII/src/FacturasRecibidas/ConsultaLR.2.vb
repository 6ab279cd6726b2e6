' Declares three XML-serializable classes derived from RegistroSii
' (LRFiltroOperacionesSegurosType, LRFiltroAgenciasViajesType and LRFiltroCobrosMetalicoType),
' each with its own inline ClavePaginacion class. XmlSerializer writes the inherited
' PeriodoLiquidacion element first, then each class's own elements in declaration order in the
' ConsultaLR.xsd namespace, so reordering properties changes the XML. Some members have
' XmlIgnore'd ...Specified flags: the serializer emits the member only while its flag is True, and
' sets the flag when it reads the element back. Reference members left as Nothing are omitted, and
' no accessor checks or alters a value.
Imports System.Xml.Serialization


Namespace FacturasRecibidas

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & _
    "i/fact/ws/ConsultaLR.xsd")>  _
Partial Public Class LRFiltroOperacionesSegurosType
	Inherits RegistroSii
	
	''' <summary>
	''' Typed ContraparteConsultaType, which holds a name plus a NIF-or-IDOtro choice. The
	''' Contraparte inside ClavePaginacion is PersonaFisicaJuridicaType, so a value cannot be
	''' assigned directly from one to the other.
	''' </summary>
	Private contraparteField As ContraparteConsultaType
	
	Private claveOperacionField As ClaveOperacionType
	
	''' <summary>
	''' Flag for claveOperacionField. While it is False, the ClaveOperacion element is left out even
	''' if a value was assigned, so callers must set both. After deserialization it is True only if
	''' the element was present.
	''' </summary>
	Private claveOperacionFieldSpecified As Boolean
	
	''' <summary>
	''' Written as a nested FechaPresentacion element holding the Desde and Hasta strings of
	''' RangoFechaPresentacionType; Nothing omits it.
	''' </summary>
	Private fechaPresentacionField As RangoFechaPresentacionType
	
	Private operacionModificadaField As FacturaModificadaType
	
	''' <summary>
	''' Follows the same rule as the flag above, applied to OperacionModificada.
	''' </summary>
	Private operacionModificadaFieldSpecified As Boolean
	
	''' <summary>
	''' Points to this class's own inline key type, which carries both a Contraparte and a
	''' ClaveOperacion. The key classes of the other two filters in this file carry only a
	''' Contraparte.
	''' </summary>
	Private clavePaginacionField As LRFiltroOperacionesSegurosTypeClavePaginacion
	
	Public Property Contraparte() As ContraparteConsultaType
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
	
	''' <summary>
	''' XmlIgnore keeps the flag itself out of the XML. The serializer links it to ClaveOperacion
	''' purely by the Specified name suffix, so renaming either property breaks the link and the
	''' flag no longer suppresses ClaveOperacion.
	''' </summary>
	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
	Public Property ClaveOperacionSpecified() As Boolean
		Get
			Return Me.claveOperacionFieldSpecified
		End Get
		Set
			Me.claveOperacionFieldSpecified = value
		End Set
	End Property
	
	Public Property FechaPresentacion() As RangoFechaPresentacionType
		Get
			Return Me.fechaPresentacionField
		End Get
		Set
			Me.fechaPresentacionField = value
		End Set
	End Property
	
	Public Property OperacionModificada() As FacturaModificadaType
		Get
			Return Me.operacionModificadaField
		End Get
		Set
			Me.operacionModificadaField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
	Public Property OperacionModificadaSpecified() As Boolean
		Get
			Return Me.operacionModificadaFieldSpecified
		End Get
		Set
			Me.operacionModificadaFieldSpecified = value
		End Set
	End Property
	
	Public Property ClavePaginacion() As LRFiltroOperacionesSegurosTypeClavePaginacion
		Get
			Return Me.clavePaginacionField
		End Get
		Set
			Me.clavePaginacionField = value
		End Set
	End Property
End Class


<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & _
    "i/fact/ws/ConsultaLR.xsd")>  _
Partial Public Class LRFiltroOperacionesSegurosTypeClavePaginacion
	
	''' <summary>
	''' AnonymousType means this class has no named schema type and appears only as the
	''' ClavePaginacion child of LRFiltroOperacionesSegurosType. Its members are written in the
	''' ConsultaLR.xsd namespace.
	''' </summary>
	Private contraparteField As PersonaFisicaJuridicaType
	
	Private claveOperacionField As ClaveOperacionType
	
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
End Class


<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & _
    "i/fact/ws/ConsultaLR.xsd")>  _
Partial Public Class LRFiltroAgenciasViajesType
	Inherits RegistroSii
	
	''' <summary>
	''' Has the same layout as LRFiltroOperacionesSegurosType, but without ClaveOperacion, and its
	''' optional element is named RegistroModificado.
	''' </summary>
	Private contraparteField As ContraparteConsultaType
	
	Private fechaPresentacionField As RangoFechaPresentacionType
	
	Private registroModificadoField As FacturaModificadaType
	
	''' <summary>
	''' Gates RegistroModificado in the XML, exactly as ClaveOperacionSpecified gates ClaveOperacion
	''' above.
	''' </summary>
	Private registroModificadoFieldSpecified As Boolean
	
    Private clavePaginacionField As LRFiltroAgenciasViajesTypeClavePaginacion

	Public Property Contraparte() As ContraparteConsultaType
		Get
			Return Me.contraparteField
		End Get
		Set
			Me.contraparteField = value
		End Set
	End Property
	
	Public Property FechaPresentacion() As RangoFechaPresentacionType
		Get
			Return Me.fechaPresentacionField
		End Get
		Set
			Me.fechaPresentacionField = value
		End Set
	End Property
	
	Public Property RegistroModificado() As FacturaModificadaType
		Get
			Return Me.registroModificadoField
		End Get
		Set
			Me.registroModificadoField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
	Public Property RegistroModificadoSpecified() As Boolean
		Get
			Return Me.registroModificadoFieldSpecified
		End Get
		Set
			Me.registroModificadoFieldSpecified = value
		End Set
	End Property
	
    Public Property ClavePaginacion() As LRFiltroAgenciasViajesTypeClavePaginacion
		Get
			Return Me.clavePaginacionField
		End Get
		Set
			Me.clavePaginacionField = value
		End Set
	End Property
End Class


<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & _
    "i/fact/ws/ConsultaLR.xsd")>  _
Partial Public Class LRFiltroAgenciasViajesTypeClavePaginacion
	
	''' <summary>
	''' The only member of the LRFiltroAgenciasViajesType key. If an instance leaves it Nothing, the
	''' ClavePaginacion element is still written, but empty.
	''' </summary>
	Private contraparteField As PersonaFisicaJuridicaType
	
	Public Property Contraparte() As PersonaFisicaJuridicaType
		Get
			Return Me.contraparteField
		End Get
		Set
			Me.contraparteField = value
		End Set
	End Property
End Class


<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & _
    "i/fact/ws/ConsultaLR.xsd")>  _
Partial Public Class LRFiltroCobrosMetalicoType
	Inherits RegistroSii
	
	''' <summary>
	''' Mirrors LRFiltroAgenciasViajesType member for member. It differs only in the name
	''' CobroModificado and in the key class it references.
	''' </summary>
	Private contraparteField As ContraparteConsultaType
	
	Private fechaPresentacionField As RangoFechaPresentacionType
	
	Private cobroModificadoField As FacturaModificadaType
	
	Private cobroModificadoFieldSpecified As Boolean
	
	Private clavePaginacionField As LRFiltroCobrosMetalicoTypeClavePaginacion
	
	Public Property Contraparte() As ContraparteConsultaType
		Get
			Return Me.contraparteField
		End Get
		Set
			Me.contraparteField = value
		End Set
	End Property
	
	Public Property FechaPresentacion() As RangoFechaPresentacionType
		Get
			Return Me.fechaPresentacionField
		End Get
		Set
			Me.fechaPresentacionField = value
		End Set
	End Property
	
	Public Property CobroModificado() As FacturaModificadaType
		Get
			Return Me.cobroModificadoField
		End Get
		Set
			Me.cobroModificadoField = value
		End Set
	End Property
	
	''' <summary>
	''' Set this to True along with CobroModificado, or the element is dropped. On read, it shows
	''' whether the element was present.
	''' </summary>
	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
	Public Property CobroModificadoSpecified() As Boolean
		Get
			Return Me.cobroModificadoFieldSpecified
		End Get
		Set
			Me.cobroModificadoFieldSpecified = value
		End Set
	End Property
	
	Public Property ClavePaginacion() As LRFiltroCobrosMetalicoTypeClavePaginacion
		Get
			Return Me.clavePaginacionField
		End Get
		Set
			Me.clavePaginacionField = value
		End Set
	End Property
End Class


<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi" & _
    "i/fact/ws/ConsultaLR.xsd")>  _
Partial Public Class LRFiltroCobrosMetalicoTypeClavePaginacion
	
	''' <summary>
	''' The sole member of the LRFiltroCobrosMetalicoType key. An instance with Contraparte left
	''' Nothing still serializes as an empty ClavePaginacion element.
	''' </summary>
	Private contraparteField As PersonaFisicaJuridicaType
	
	Public Property Contraparte() As PersonaFisicaJuridicaType
		Get
			Return Me.contraparteField
		End Get
		Set
			Me.contraparteField = value
		End Set
	End Property
End Class

End Namespace
