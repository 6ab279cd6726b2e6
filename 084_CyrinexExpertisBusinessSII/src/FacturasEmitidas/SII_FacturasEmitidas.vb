' Serializable data classes that XmlSerializer maps onto the records of a consultation response;
' each class is a set of private fields behind pass-through properties with no logic of its own.
' Each Registro class builds one record from three parts: a data part, a shared
' DatosPresentacion2Type, and a status part. The status part is EstadoFactura2Type, or
' EstadoFacturaType in RegistroRespuestaConsultaRecibidasType. When reading, the serializer fills
' the fields from XML; when writing, it reads them back through the properties. Amounts, dates and
' codes stay as strings, so nothing is parsed, checked or reformatted here. One optional value is
' gated by the *Specified flag pattern, and the Item properties carry either an NIF string or an
' IDOtroType.
Option Compare Text

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml

Namespace FacturasEmitidas
		
		''' <summary>
		''' The TypeName makes the serializer read and write this class as
		''' RespuestaOperacionesSegurosType in the RespuestaConsultaLR.xsd namespace, so the
		''' trailing 1 of the .NET name never appears in XML. Renaming the class leaves the XML
		''' unchanged, but editing TypeName or Namespace stops it matching the response elements.
		''' </summary>
		<System.Xml.Serialization.XmlType(TypeName:="RespuestaOperacionesSegurosType", Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
		 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
		 Global.System.SerializableAttribute(),  _
		 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
		 Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
		Public Class RespuestaOperacionesSegurosType1
			
			''' <summary>
			''' Reference-typed field: it stays Nothing when the response has no such element, and
			''' with the default non-nullable mapping the serializer then leaves the element out on
			''' write.
			''' </summary>
			Private contraparteField As PersonaFisicaJuridicaType
			
			''' <summary>
			''' Unlike RespuestaCobrosMetalicoType, which otherwise has the same members, this class
			''' carries ClaveOperacion.
			''' </summary>
			Private claveOperacionField As ClaveOperacionType
			
			''' <summary>
			''' The total amount is kept as the raw element text rather than a Decimal. No parsing,
			''' rounding or culture conversion happens here, so a caller doing arithmetic must
			''' convert it, and malformed text in a response is passed through as is.
			''' </summary>
			Private importeTotalField As String
			
			''' <summary>
			''' PersonaFisicaJuridicaUnicaESType is also used by RespuestaCobrosMetalicoType,
			''' OperacionIntracomunitariaType and BienDeInversionType, so a change to that type
			''' reshapes all four.
			''' </summary>
			Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
			
			'''<remarks/>
			Public Property Contraparte() As PersonaFisicaJuridicaType
				Get
					' Every accessor in this file reads or writes its backing field directly, with
					' no validation, copying or change notification; DebuggerStepThrough makes the
					' debugger step over them.
					Return Me.contraparteField
				End Get
				Set
					Me.contraparteField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property ClaveOperacion() As ClaveOperacionType
				Get
					Return Me.claveOperacionField
				End Get
				Set
					Me.claveOperacionField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property ImporteTotal() As String
				Get
					Return Me.importeTotalField
				End Get
				Set
					Me.importeTotalField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
				Get
					Return Me.entidadSucedidaField
				End Get
				Set
					Me.entidadSucedidaField = value
				End Set
			End Property
		End Class
		
		'''<remarks/>
		<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
		 System.SerializableAttribute(),  _
		 System.Diagnostics.DebuggerStepThroughAttribute(),  _
		 System.ComponentModel.DesignerCategoryAttribute("code"),  _
		 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
		Public Class RegistroRespuestaConsultaOperacionesSegurosType
			
			''' <summary>
			''' Typed as RespuestaOperacionesSegurosType1, so in XML this element carries the schema
			''' type name without the 1.
			''' </summary>
			Private datosOperacionesSegurosField As RespuestaOperacionesSegurosType1
			
			''' <summary>
			''' DatosPresentacion2Type appears in every Registro class of this file, so all of them
			''' carry the same presentation block and a change to it affects each record kind.
			''' </summary>
			Private datosPresentacionField As DatosPresentacion2Type
			
			''' <summary>
			''' Uses the reduced status type; unlike EstadoFacturaType it has no EstadoCuadre or
			''' TimestampEstadoCuadre members.
			''' </summary>
			Private estadoOperacionesSegurosField As EstadoFactura2Type
			
			'''<remarks/>
			Public Property DatosOperacionesSeguros() As RespuestaOperacionesSegurosType1
				Get
					Return Me.datosOperacionesSegurosField
				End Get
				Set
					Me.datosOperacionesSegurosField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property DatosPresentacion() As DatosPresentacion2Type
				Get
					Return Me.datosPresentacionField
				End Get
				Set
					Me.datosPresentacionField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property EstadoOperacionesSeguros() As EstadoFactura2Type
				Get
					Return Me.estadoOperacionesSegurosField
				End Get
				Set
					Me.estadoOperacionesSegurosField = value
				End Set
			End Property
		End Class
		
		'''<remarks/>
		<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
		 System.SerializableAttribute(),  _
		 System.Diagnostics.DebuggerStepThroughAttribute(),  _
		 System.ComponentModel.DesignerCategoryAttribute("code"),  _
		 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
		Public Class EstadoFactura2Type
			
			''' <summary>
			''' The timestamp is held as text, not DateTime, so its format is whatever the response
			''' sends and no time-zone or parsing step happens here.
			''' </summary>
			Private timestampUltimaModificacionField As String
			
			''' <summary>
			''' Not gated by a Specified flag, so the serializer writes its current value whenever
			''' the containing object is written.
			''' </summary>
			Private estadoRegistroField As EstadoRegistroSIIType1
			
			''' <summary>
			''' The property's DataType integer tells the serializer the element is xs:integer while
			''' the value stays a String. No conversion to a .NET integer happens, so a code of any
			''' length keeps its exact digits and no Int32 overflow can occur in this class.
			''' </summary>
			Private codigoErrorRegistroField As String
			
			''' <summary>
			''' The error text accompanies CodigoErrorRegistro; both are plain strings and either
			''' may be Nothing when the response omits them.
			''' </summary>
			Private descripcionErrorRegistroField As String
			
			'''<remarks/>
			Public Property TimestampUltimaModificacion() As String
				Get
					Return Me.timestampUltimaModificacionField
				End Get
				Set
					Me.timestampUltimaModificacionField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property EstadoRegistro() As EstadoRegistroSIIType1
				Get
					Return Me.estadoRegistroField
				End Get
				Set
					Me.estadoRegistroField = value
				End Set
			End Property
			
			'''<remarks/>
			<System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
			Public Property CodigoErrorRegistro() As String
				Get
					' Returns the stored text unchanged, so a caller comparing codes must parse it
					' or compare it as a string.
					Return Me.codigoErrorRegistroField
				End Get
				Set
					Me.codigoErrorRegistroField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property DescripcionErrorRegistro() As String
				Get
					Return Me.descripcionErrorRegistroField
				End Get
				Set
					Me.descripcionErrorRegistroField = value
				End Set
			End Property
		End Class
		
		'''<remarks/>
		<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
		 System.SerializableAttribute(),  _
		 System.Diagnostics.DebuggerStepThroughAttribute(),  _
		 System.ComponentModel.DesignerCategoryAttribute("code"),  _
		 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
		Public Class RegistroRespuestaConsultaAgenciasViajesType
			
			''' <summary>
			''' This record reuses RespuestaCobrosMetalicoType for its data. It therefore has
			''' exactly the same three data members as RegistroRespuestaConsultaCobrosMetalicoType,
			''' and any change to that class alters both record kinds.
			''' </summary>
			Private datosAgenciasViajesField As RespuestaCobrosMetalicoType
			
			Private datosPresentacionField As DatosPresentacion2Type
			
			''' <summary>
			''' Status uses EstadoFactura2Type, like the other non-Recibidas records.
			''' </summary>
			Private estadoAgenciasViajesField As EstadoFactura2Type
			
			'''<remarks/>
			Public Property DatosAgenciasViajes() As RespuestaCobrosMetalicoType
				Get
					' DatosAgenciasViajes holds the same object type as DatosCobroMetalico, so
					' code written for one can read the other.
					Return Me.datosAgenciasViajesField
				End Get
				Set
					Me.datosAgenciasViajesField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property DatosPresentacion() As DatosPresentacion2Type
				Get
					Return Me.datosPresentacionField
				End Get
				Set
					Me.datosPresentacionField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property EstadoAgenciasViajes() As EstadoFactura2Type
				Get
					Return Me.estadoAgenciasViajesField
				End Get
				Set
					Me.estadoAgenciasViajesField = value
				End Set
			End Property
		End Class
		
		'''<remarks/>
		<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
		 System.SerializableAttribute(),  _
		 System.Diagnostics.DebuggerStepThroughAttribute(),  _
		 System.ComponentModel.DesignerCategoryAttribute("code"),  _
		 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
		Public Class RespuestaCobrosMetalicoType
			
			''' <summary>
			''' Same members as RespuestaOperacionesSegurosType1 except ClaveOperacion. The two
			''' classes share no base, so a field added to one is not added to the other.
			''' </summary>
			Private contraparteField As PersonaFisicaJuridicaType
			
			''' <summary>
			''' The amount stays unparsed text, as in RespuestaOperacionesSegurosType1.ImporteTotal.
			''' </summary>
			Private importeTotalField As String
			
			Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
			
			'''<remarks/>
			Public Property Contraparte() As PersonaFisicaJuridicaType
				Get
					Return Me.contraparteField
				End Get
				Set
					Me.contraparteField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property ImporteTotal() As String
				Get
					Return Me.importeTotalField
				End Get
				Set
					Me.importeTotalField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
				Get
					Return Me.entidadSucedidaField
				End Get
				Set
					Me.entidadSucedidaField = value
				End Set
			End Property
		End Class
		
		'''<remarks/>
		<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
		 System.SerializableAttribute(),  _
		 System.Diagnostics.DebuggerStepThroughAttribute(),  _
		 System.ComponentModel.DesignerCategoryAttribute("code"),  _
		 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
		Public Class RegistroRespuestaConsultaCobrosMetalicoType
			
			''' <summary>
			''' Data part of the record, typed RespuestaCobrosMetalicoType.
			''' </summary>
			Private datosCobroMetalicoField As RespuestaCobrosMetalicoType
			
			Private datosPresentacionField As DatosPresentacion2Type
			
			''' <summary>
			''' Status block; Nothing when the response has no EstadoCobroMetalico element.
			''' </summary>
			Private estadoCobroMetalicoField As EstadoFactura2Type
			
			'''<remarks/>
			Public Property DatosCobroMetalico() As RespuestaCobrosMetalicoType
				Get
					Return Me.datosCobroMetalicoField
				End Get
				Set
					Me.datosCobroMetalicoField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property DatosPresentacion() As DatosPresentacion2Type
				Get
					Return Me.datosPresentacionField
				End Get
				Set
					Me.datosPresentacionField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property EstadoCobroMetalico() As EstadoFactura2Type
				Get
					Return Me.estadoCobroMetalicoField
				End Get
				Set
					Me.estadoCobroMetalicoField = value
				End Set
			End Property
		End Class
		
		'''<remarks/>
		<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
		 System.SerializableAttribute(),  _
		 System.Diagnostics.DebuggerStepThroughAttribute(),  _
		 System.ComponentModel.DesignerCategoryAttribute("code"),  _
		 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
		Public Class RespuestaDetOperIntracomunitariaType
			
			''' <summary>
			''' The counterparty is kept beside, not inside, the operation detail, so
			''' OperacionIntracomunitariaType itself holds no counterparty.
			''' </summary>
			Private contraparteField As PersonaFisicaJuridicaType
			
			''' <summary>
			''' A single OperacionIntracomunitariaType, not a list, despite the plural name: the
			''' record holds one detail element.
			''' </summary>
			Private detOperIntracomunitariasField As OperacionIntracomunitariaType
			
			'''<remarks/>
			Public Property Contraparte() As PersonaFisicaJuridicaType
				Get
					Return Me.contraparteField
				End Get
				Set
					Me.contraparteField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property DetOperIntracomunitarias() As OperacionIntracomunitariaType
				Get
					Return Me.detOperIntracomunitariasField
				End Get
				Set
					Me.detOperIntracomunitariasField = value
				End Set
			End Property
		End Class
		
		'''<remarks/>
		<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
		 System.SerializableAttribute(),  _
		 System.Diagnostics.DebuggerStepThroughAttribute(),  _
		 System.ComponentModel.DesignerCategoryAttribute("code"),  _
		 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
		Public Class OperacionIntracomunitariaType
			
			''' <summary>
			''' This class maps a type in the SuministroInformacion.xsd namespace, while the records
			''' that contain it belong to RespuestaConsultaLR.xsd, so its elements are qualified by
			''' that other namespace.
			''' </summary>
			Private tipoOperacionField As OperacionIntracomunitariaTypeTipoOperacion
			
			''' <summary>
			''' Neither ClaveDeclarado nor TipoOperacion has a Specified companion; in this class
			''' only RegPrevioGGEEoREDEMEoCompetencia is gated by one.
			''' </summary>
			Private claveDeclaradoField As OperacionIntracomunitariaTypeClaveDeclarado
			
			Private estadoMiembroField As CountryMiembroType
			
			''' <summary>
			''' The period is held as text with no range or format check here.
			''' </summary>
			Private plazoOperacionField As String
			
			''' <summary>
			''' The descriptive and reference strings that follow have no length or pattern checks
			''' in this class. A Nothing value simply leaves its element out when written.
			''' </summary>
			Private descripcionBienesField As String
			
			Private direccionOperadorField As String
			
			Private facturasODocumentacionField As String
			
			''' <summary>
			''' RefExterna and NumRegistroAcuerdoFacturacion also appear in BienDeInversionType,
			''' each as an independent string field.
			''' </summary>
			Private refExternaField As String
			
			Private numRegistroAcuerdoFacturacionField As String
			
			Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
			
			''' <summary>
			''' An optional element whose presence in written XML is decided by the flag below, not
			''' by its own value.
			''' </summary>
			Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType
			
			''' <summary>
			''' XmlSerializer writes RegPrevioGGEEoREDEMEoCompetencia only while this flag is True,
			''' and it sets the flag to True when the element is read. Setting the value alone does
			''' not set the flag. For example, if a caller assigns RegPrevioGGEEoREDEMEoCompetencia
			''' but leaves the flag False, the output has no such element.
			''' </summary>
			Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean
			
			'''<remarks/>
			Public Property TipoOperacion() As OperacionIntracomunitariaTypeTipoOperacion
				Get
					Return Me.tipoOperacionField
				End Get
				Set
					Me.tipoOperacionField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property ClaveDeclarado() As OperacionIntracomunitariaTypeClaveDeclarado
				Get
					Return Me.claveDeclaradoField
				End Get
				Set
					Me.claveDeclaradoField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property EstadoMiembro() As CountryMiembroType
				Get
					Return Me.estadoMiembroField
				End Get
				Set
					Me.estadoMiembroField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property PlazoOperacion() As String
				Get
					Return Me.plazoOperacionField
				End Get
				Set
					Me.plazoOperacionField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property DescripcionBienes() As String
				Get
					Return Me.descripcionBienesField
				End Get
				Set
					Me.descripcionBienesField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property DireccionOperador() As String
				Get
					Return Me.direccionOperadorField
				End Get
				Set
					Me.direccionOperadorField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property FacturasODocumentacion() As String
				Get
					Return Me.facturasODocumentacionField
				End Get
				Set
					Me.facturasODocumentacionField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property RefExterna() As String
				Get
					Return Me.refExternaField
				End Get
				Set
					Me.refExternaField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property NumRegistroAcuerdoFacturacion() As String
				Get
					Return Me.numRegistroAcuerdoFacturacionField
				End Get
				Set
					Me.numRegistroAcuerdoFacturacionField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
				Get
					Return Me.entidadSucedidaField
				End Get
				Set
					Me.entidadSucedidaField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
				Get
					Return Me.regPrevioGGEEoREDEMEoCompetenciaField
				End Get
				Set
					Me.regPrevioGGEEoREDEMEoCompetenciaField = value
				End Set
			End Property
			
			'''<remarks/>
			<System.Xml.Serialization.XmlIgnoreAttribute()>  _
			Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
				Get
					' XmlIgnore keeps the flag itself out of the XML; the serializer only consults
					' it through the Specified naming convention.
					Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
				End Get
				Set
					Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
				End Set
			End Property
		End Class
		
		'''<remarks/>
		<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
		 System.SerializableAttribute(),  _
		 System.Diagnostics.DebuggerStepThroughAttribute(),  _
		 System.ComponentModel.DesignerCategoryAttribute("code"),  _
		 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
		Public Class RegistroRespuestaConsultaDetOperIntracomunitariasType
			
			''' <summary>
			''' The identifier type is IDFacturaComunitariaType, shared with
			''' RegistroRespuestaConsultaBienesType. The Recibidas record uses the separate
			''' IDFacturaRecibidaType instead.
			''' </summary>
			Private iDFacturaField As IDFacturaComunitariaType
			
			''' <summary>
			''' The data part holds the counterparty together with one operation detail.
			''' </summary>
			Private datosDetOperIntracomunitariasField As RespuestaDetOperIntracomunitariaType
			
			Private datosPresentacionField As DatosPresentacion2Type
			
			''' <summary>
			''' The status is the reduced EstadoFactura2Type.
			''' </summary>
			Private estadoFacturaField As EstadoFactura2Type
			
			'''<remarks/>
			Public Property IDFactura() As IDFacturaComunitariaType
				Get
					Return Me.iDFacturaField
				End Get
				Set
					Me.iDFacturaField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property DatosDetOperIntracomunitarias() As RespuestaDetOperIntracomunitariaType
				Get
					Return Me.datosDetOperIntracomunitariasField
				End Get
				Set
					Me.datosDetOperIntracomunitariasField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property DatosPresentacion() As DatosPresentacion2Type
				Get
					Return Me.datosPresentacionField
				End Get
				Set
					Me.datosPresentacionField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property EstadoFactura() As EstadoFactura2Type
				Get
					Return Me.estadoFacturaField
				End Get
				Set
					Me.estadoFacturaField = value
				End Set
			End Property
		End Class
		
		'''<remarks/>
		<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
		 System.SerializableAttribute(),  _
		 System.Diagnostics.DebuggerStepThroughAttribute(),  _
		 System.ComponentModel.DesignerCategoryAttribute("code"),  _
		 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
		Public Class IDFacturaComunitariaType
			
			''' <summary>
			''' The issuer is an anonymous nested type, so it has no schema type name and exists
			''' only as this element's content.
			''' </summary>
			Private iDEmisorFacturaField As IDFacturaComunitariaTypeIDEmisorFactura
			
			Private numSerieFacturaEmisorField As String
			
			''' <summary>
			''' The issue date is kept as text; no date parsing or validation happens here.
			''' </summary>
			Private fechaExpedicionFacturaEmisorField As String
			
			'''<remarks/>
			Public Property IDEmisorFactura() As IDFacturaComunitariaTypeIDEmisorFactura
				Get
					Return Me.iDEmisorFacturaField
				End Get
				Set
					Me.iDEmisorFacturaField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property NumSerieFacturaEmisor() As String
				Get
					Return Me.numSerieFacturaEmisorField
				End Get
				Set
					Me.numSerieFacturaEmisorField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property FechaExpedicionFacturaEmisor() As String
				Get
					Return Me.fechaExpedicionFacturaEmisorField
				End Get
				Set
					Me.fechaExpedicionFacturaEmisorField = value
				End Set
			End Property
		End Class
		
		'''<remarks/>
		<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
		 System.SerializableAttribute(),  _
		 System.Diagnostics.DebuggerStepThroughAttribute(),  _
		 System.ComponentModel.DesignerCategoryAttribute("code"),  _
		 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
		Public Class IDFacturaComunitariaTypeIDEmisorFactura
			
			''' <summary>
			''' The name field exists only in this issuer variant;
			''' IDFacturaRecibidaTypeIDEmisorFactura has just the Item choice.
			''' </summary>
			Private nombreRazonField As String
			
			''' <summary>
			''' Holds one of two elements. On read, NIF becomes a String and IDOtro becomes an
			''' IDOtroType. On write, the runtime type of the value picks the element name: a String
			''' is written as NIF and an IDOtroType as IDOtro. Nothing writes neither, and a value
			''' of any other type has no matching element. Callers must test the type with TypeOf
			''' before casting.
			''' </summary>
			Private itemField As Object
			
			'''<remarks/>
			Public Property NombreRazon() As String
				Get
					Return Me.nombreRazonField
				End Get
				Set
					Me.nombreRazonField = value
				End Set
			End Property
			
			'''<remarks/>
			<System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)),  _
			 System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))>  _
			Public Property Item() As Object
				Get
					' Returns the value as Object, so the caller must check whether it holds a
					' String or an IDOtroType.
					Return Me.itemField
				End Get
				Set
					Me.itemField = value
				End Set
			End Property
		End Class
		
		'''<remarks/>
		<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
		 System.SerializableAttribute(),  _
		 System.Diagnostics.DebuggerStepThroughAttribute(),  _
		 System.ComponentModel.DesignerCategoryAttribute("code"),  _
		 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
		Public Class RegistroRespuestaConsultaBienesType
			
			''' <summary>
			''' Shares IDFacturaComunitariaType with the intracomunitaria record, so both identify
			''' invoices the same way.
			''' </summary>
			Private iDFacturaField As IDFacturaComunitariaType
			
			''' <summary>
			''' The data part is BienDeInversionType, a SuministroInformacion.xsd type embedded in a
			''' RespuestaConsultaLR.xsd record.
			''' </summary>
			Private datosBienInversionField As BienDeInversionType
			
			Private datosPresentacionField As DatosPresentacion2Type
			
			Private estadoFacturaField As EstadoFactura2Type
			
			'''<remarks/>
			Public Property IDFactura() As IDFacturaComunitariaType
				Get
					Return Me.iDFacturaField
				End Get
				Set
					Me.iDFacturaField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property DatosBienInversion() As BienDeInversionType
				Get
					Return Me.datosBienInversionField
				End Get
				Set
					Me.datosBienInversionField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property DatosPresentacion() As DatosPresentacion2Type
				Get
					Return Me.datosPresentacionField
				End Get
				Set
					Me.datosPresentacionField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property EstadoFactura() As EstadoFactura2Type
				Get
					Return Me.estadoFacturaField
				End Get
				Set
					Me.estadoFacturaField = value
				End Set
			End Property
		End Class
		
		'''<remarks/>
		<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
		 System.SerializableAttribute(),  _
		 System.Diagnostics.DebuggerStepThroughAttribute(),  _
		 System.ComponentModel.DesignerCategoryAttribute("code"),  _
		 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
		Public Class BienDeInversionType
			
			''' <summary>
			''' Every scalar member of this class is a String, so dates, percentages and amounts
			''' pass through exactly as written in the XML.
			''' </summary>
			Private identificacionBienField As String
			
			Private fechaInicioUtilizacionField As String
			
			''' <summary>
			''' The prorrata value is kept as text, so a caller that needs a number must parse it,
			''' and no range check is made here.
			''' </summary>
			Private prorrataAnualDefinitivaField As String
			
			Private regularizacionAnualDeduccionField As String
			
			Private identificacionEntregaField As String
			
			Private regularizacionDeduccionEfectuadaField As String
			
			Private refExternaField As String
			
			Private numRegistroAcuerdoFacturacionField As String
			
			''' <summary>
			''' The same PersonaFisicaJuridicaUnicaESType as the other data parts; Nothing when
			''' absent.
			''' </summary>
			Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
			
			'''<remarks/>
			Public Property IdentificacionBien() As String
				Get
					Return Me.identificacionBienField
				End Get
				Set
					Me.identificacionBienField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property FechaInicioUtilizacion() As String
				Get
					Return Me.fechaInicioUtilizacionField
				End Get
				Set
					Me.fechaInicioUtilizacionField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property ProrrataAnualDefinitiva() As String
				Get
					Return Me.prorrataAnualDefinitivaField
				End Get
				Set
					Me.prorrataAnualDefinitivaField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property RegularizacionAnualDeduccion() As String
				Get
					Return Me.regularizacionAnualDeduccionField
				End Get
				Set
					Me.regularizacionAnualDeduccionField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property IdentificacionEntrega() As String
				Get
					Return Me.identificacionEntregaField
				End Get
				Set
					Me.identificacionEntregaField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property RegularizacionDeduccionEfectuada() As String
				Get
					Return Me.regularizacionDeduccionEfectuadaField
				End Get
				Set
					Me.regularizacionDeduccionEfectuadaField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property RefExterna() As String
				Get
					Return Me.refExternaField
				End Get
				Set
					Me.refExternaField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property NumRegistroAcuerdoFacturacion() As String
				Get
					Return Me.numRegistroAcuerdoFacturacionField
				End Get
				Set
					Me.numRegistroAcuerdoFacturacionField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
				Get
					Return Me.entidadSucedidaField
				End Get
				Set
					Me.entidadSucedidaField = value
				End Set
			End Property
		End Class
		
		'''<remarks/>
		<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
		 System.SerializableAttribute(),  _
		 System.Diagnostics.DebuggerStepThroughAttribute(),  _
		 System.ComponentModel.DesignerCategoryAttribute("code"),  _
		 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
		Public Class RegistroRespuestaConsultaRecibidasType
			
			''' <summary>
			''' Uses IDFacturaRecibidaType, whose issuer has no NombreRazon and which adds
			''' NumSerieFacturaEmisorResumenFin.
			''' </summary>
			Private iDFacturaField As IDFacturaRecibidaType
			
			''' <summary>
			''' FacturaRespuestaRecibidaType is used only by this record in this file.
			''' </summary>
			Private datosFacturaRecibidaField As FacturaRespuestaRecibidaType
			
			Private datosPresentacionField As DatosPresentacion2Type
			
			''' <summary>
			''' This is the only record in this file that uses the fuller EstadoFacturaType, with
			''' its EstadoCuadre and TimestampEstadoCuadre members.
			''' </summary>
			Private estadoFacturaField As EstadoFacturaType
			
			''' <summary>
			''' The mismatch block is also unique to this record; it stays Nothing when the response
			''' has no DatosDescuadreContraparte element.
			''' </summary>
			Private datosDescuadreContraparteField As DatosDescuadreContraparteType
			
			'''<remarks/>
			Public Property IDFactura() As IDFacturaRecibidaType
				Get
					Return Me.iDFacturaField
				End Get
				Set
					Me.iDFacturaField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property DatosFacturaRecibida() As FacturaRespuestaRecibidaType
				Get
					Return Me.datosFacturaRecibidaField
				End Get
				Set
					Me.datosFacturaRecibidaField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property DatosPresentacion() As DatosPresentacion2Type
				Get
					Return Me.datosPresentacionField
				End Get
				Set
					Me.datosPresentacionField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property EstadoFactura() As EstadoFacturaType
				Get
					Return Me.estadoFacturaField
				End Get
				Set
					Me.estadoFacturaField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property DatosDescuadreContraparte() As DatosDescuadreContraparteType
				Get
					Return Me.datosDescuadreContraparteField
				End Get
				Set
					Me.datosDescuadreContraparteField = value
				End Set
			End Property
		End Class
		
		'''<remarks/>
		<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
		 System.SerializableAttribute(),  _
		 System.Diagnostics.DebuggerStepThroughAttribute(),  _
		 System.ComponentModel.DesignerCategoryAttribute("code"),  _
		 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
		Public Class IDFacturaRecibidaType
			
			Private iDEmisorFacturaField As IDFacturaRecibidaTypeIDEmisorFactura
			
			Private numSerieFacturaEmisorField As String
			
			''' <summary>
			''' An extra serial-number field that IDFacturaComunitariaType lacks; it is kept as
			''' independent text with no link to NumSerieFacturaEmisor enforced here.
			''' </summary>
			Private numSerieFacturaEmisorResumenFinField As String
			
			''' <summary>
			''' The date is kept as text, as in IDFacturaComunitariaType.
			''' </summary>
			Private fechaExpedicionFacturaEmisorField As String
			
			'''<remarks/>
			Public Property IDEmisorFactura() As IDFacturaRecibidaTypeIDEmisorFactura
				Get
					Return Me.iDEmisorFacturaField
				End Get
				Set
					Me.iDEmisorFacturaField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property NumSerieFacturaEmisor() As String
				Get
					Return Me.numSerieFacturaEmisorField
				End Get
				Set
					Me.numSerieFacturaEmisorField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property NumSerieFacturaEmisorResumenFin() As String
				Get
					Return Me.numSerieFacturaEmisorResumenFinField
				End Get
				Set
					Me.numSerieFacturaEmisorResumenFinField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property FechaExpedicionFacturaEmisor() As String
				Get
					Return Me.fechaExpedicionFacturaEmisorField
				End Get
				Set
					Me.fechaExpedicionFacturaEmisorField = value
				End Set
			End Property
		End Class
		
		'''<remarks/>
		<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
		 System.SerializableAttribute(),  _
		 System.Diagnostics.DebuggerStepThroughAttribute(),  _
		 System.ComponentModel.DesignerCategoryAttribute("code"),  _
		 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
		Public Class IDFacturaRecibidaTypeIDEmisorFactura
			
			''' <summary>
			''' The same NIF-or-IDOtro choice as IDFacturaComunitariaTypeIDEmisorFactura.Item, with
			''' the same type test needed on read and the same type-based element choice on write.
			''' </summary>
			Private itemField As Object
			
			'''<remarks/>
			<System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)),  _
			 System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))>  _
			Public Property Item() As Object
				Get
					Return Me.itemField
				End Get
				Set
					Me.itemField = value
				End Set
			End Property
		End Class
		
		'''<remarks/>
		<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
		 System.SerializableAttribute(),  _
		 System.Diagnostics.DebuggerStepThroughAttribute(),  _
		 System.ComponentModel.DesignerCategoryAttribute("code"),  _
		 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
		Public Class EstadoFacturaType
			
			''' <summary>
			''' Optional, gated by the flag below; without that flag the serializer could not tell
			''' an absent EstadoCuadre from a default one.
			''' </summary>
			Private estadoCuadreField As EstadoCuadreType
			
			''' <summary>
			''' The serializer sets this to True when it reads EstadoCuadre and writes EstadoCuadre
			''' only while it is True. A caller building a status object must set it alongside
			''' EstadoCuadre, or the value is dropped on write.
			''' </summary>
			Private estadoCuadreFieldSpecified As Boolean
			
			''' <summary>
			''' The cuadre timestamp has no flag of its own; as a String it is left out whenever it
			''' is Nothing, independent of EstadoCuadreSpecified.
			''' </summary>
			Private timestampEstadoCuadreField As String
			
			Private timestampUltimaModificacionField As String
			
			Private estadoRegistroField As EstadoRegistroSIIType1
			
			''' <summary>
			''' As in EstadoFactura2Type, the property maps this String to xs:integer, so the code
			''' keeps its exact text.
			''' </summary>
			Private codigoErrorRegistroField As String
			
			Private descripcionErrorRegistroField As String
			
			'''<remarks/>
			Public Property EstadoCuadre() As EstadoCuadreType
				Get
					Return Me.estadoCuadreField
				End Get
				Set
					Me.estadoCuadreField = value
				End Set
			End Property
			
			'''<remarks/>
			<System.Xml.Serialization.XmlIgnoreAttribute()>  _
			Public Property EstadoCuadreSpecified() As Boolean
				Get
					Return Me.estadoCuadreFieldSpecified
				End Get
				Set
					Me.estadoCuadreFieldSpecified = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property TimestampEstadoCuadre() As String
				Get
					Return Me.timestampEstadoCuadreField
				End Get
				Set
					Me.timestampEstadoCuadreField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property TimestampUltimaModificacion() As String
				Get
					Return Me.timestampUltimaModificacionField
				End Get
				Set
					Me.timestampUltimaModificacionField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property EstadoRegistro() As EstadoRegistroSIIType1
				Get
					Return Me.estadoRegistroField
				End Get
				Set
					Me.estadoRegistroField = value
				End Set
			End Property
			
			'''<remarks/>
			<System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
			Public Property CodigoErrorRegistro() As String
				Get
					Return Me.codigoErrorRegistroField
				End Get
				Set
					Me.codigoErrorRegistroField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property DescripcionErrorRegistro() As String
				Get
					Return Me.descripcionErrorRegistroField
				End Get
				Set
					Me.descripcionErrorRegistroField = value
				End Set
			End Property
		End Class
		
		'''<remarks/>
		<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
		 System.SerializableAttribute(),  _
		 System.Diagnostics.DebuggerStepThroughAttribute(),  _
		 System.ComponentModel.DesignerCategoryAttribute("code"),  _
		 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
		Public Class DatosDescuadreContraparteType
			
			''' <summary>
			''' Each sum is held as unparsed text. Comparing them with the record's own amounts
			''' needs an explicit numeric conversion, since string comparison of amounts does not
			''' order them numerically.
			''' </summary>
			Private sumBaseImponibleISPField As String
			
			Private sumBaseImponibleField As String
			
			Private sumCuotaField As String
			
			Private sumCuotaRecargoEquivalenciaField As String
			
			''' <summary>
			''' The total is kept as text, like the sums above.
			''' </summary>
			Private importeTotalField As String
			
			'''<remarks/>
			Public Property SumBaseImponibleISP() As String
				Get
					Return Me.sumBaseImponibleISPField
				End Get
				Set
					Me.sumBaseImponibleISPField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property SumBaseImponible() As String
				Get
					Return Me.sumBaseImponibleField
				End Get
				Set
					Me.sumBaseImponibleField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property SumCuota() As String
				Get
					Return Me.sumCuotaField
				End Get
				Set
					Me.sumCuotaField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property SumCuotaRecargoEquivalencia() As String
				Get
					Return Me.sumCuotaRecargoEquivalenciaField
				End Get
				Set
					Me.sumCuotaRecargoEquivalenciaField = value
				End Set
			End Property
			
			'''<remarks/>
			Public Property ImporteTotal() As String
				Get
					Return Me.importeTotalField
				End Get
				Set
					' Stores the text as given; no total is computed from the sums in this class.
					Me.importeTotalField = value
				End Set
			End Property
		End Class
End Namespace
