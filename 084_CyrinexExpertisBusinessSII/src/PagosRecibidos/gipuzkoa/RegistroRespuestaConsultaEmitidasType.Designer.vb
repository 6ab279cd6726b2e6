Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace PagosRecibidos.gipuzkoa
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
	Public Class FacturaRespuestaExpedidaType
		Inherits FacturaRespuestaType
		
		Private datosInmuebleField() As DatosInmuebleType
		
		Private importeTransmisionInmueblesSujetoAIVAField As String
		
		Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType
		
		Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean
		
		Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType
		
		Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean
		
		Private variosDestinatariosField As VariosDestinatariosType
		
		Private variosDestinatariosFieldSpecified As Boolean
		
		Private cuponField As CuponType
		
		Private cuponFieldSpecified As Boolean
		
		Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType
		
		Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean
		
		Private contraparteField As PersonaFisicaJuridicaType
		
		Private tipoDesgloseField As FacturaRespuestaExpedidaTypeTipoDesglose
		
		Private cobrosField As FacturaARType
		
		<System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=false)>  _
		Public Property DatosInmueble() As DatosInmuebleType()
			Get
				Return Me.datosInmuebleField
			End Get
			Set(ByVal value() As DatosInmuebleType)
				Me.datosInmuebleField = value
			End Set
		End Property
		
		Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
			Get
				Return Me.importeTransmisionInmueblesSujetoAIVAField
			End Get
			Set(ByVal value As String)
				Me.importeTransmisionInmueblesSujetoAIVAField = value
			End Set
		End Property
		
		Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
			Get
				Return Me.emitidaPorTercerosODestinatarioField
			End Get
			Set(ByVal value As EmitidaPorTercerosType)
				Me.emitidaPorTercerosODestinatarioField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
			Get
				Return Me.emitidaPorTercerosODestinatarioFieldSpecified
			End Get
			Set(ByVal value As Boolean)
				Me.emitidaPorTercerosODestinatarioFieldSpecified = value
			End Set
		End Property
		
		Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
			Get
				Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
			End Get
			Set(ByVal value As EmitidaPorTercerosType)
				Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
			Get
				Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
			End Get
			Set(ByVal value As Boolean)
				Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
			End Set
		End Property
		
		Public Property VariosDestinatarios() As VariosDestinatariosType
			Get
				Return Me.variosDestinatariosField
			End Get
			Set(ByVal value As VariosDestinatariosType)
				Me.variosDestinatariosField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property VariosDestinatariosSpecified() As Boolean
			Get
				Return Me.variosDestinatariosFieldSpecified
			End Get
			Set(ByVal value As Boolean)
				Me.variosDestinatariosFieldSpecified = value
			End Set
		End Property
		
		Public Property Cupon() As CuponType
			Get
				Return Me.cuponField
			End Get
			Set(ByVal value As CuponType)
				Me.cuponField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property CuponSpecified() As Boolean
			Get
				Return Me.cuponFieldSpecified
			End Get
			Set(ByVal value As Boolean)
				Me.cuponFieldSpecified = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")>  _
		Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
			Get
				Return Me.facturaSinIdentifDestinatarioAritculo61dField
			End Get
			Set(ByVal value As CompletaSinDestinatarioType)
				Me.facturaSinIdentifDestinatarioAritculo61dField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
			Get
				Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
			End Get
			Set(ByVal value As Boolean)
				Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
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
		
		Public Property TipoDesglose() As FacturaRespuestaExpedidaTypeTipoDesglose
			Get
				Return Me.tipoDesgloseField
			End Get
			Set(ByVal value As FacturaRespuestaExpedidaTypeTipoDesglose)
				Me.tipoDesgloseField = value
			End Set
		End Property
		
		Public Property Cobros() As FacturaARType
			Get
				Return Me.cobrosField
			End Get
			Set(ByVal value As FacturaARType)
				Me.cobrosField = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
	Public Class FacturaRespuestaExpedidaTypeTipoDesglose
		
		Private itemField As Object
		
		<System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType)),  _
		 System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType))>  _
		Public Property Item() As Object
			Get
				Return Me.itemField
			End Get
			Set(ByVal value As Object)
				Me.itemField = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
	Public Class EstadoFacturaType
		
		Private estadoCuadreField As EstadoCuadreType
		
		Private estadoCuadreFieldSpecified As Boolean
		
		Private timestampEstadoCuadreField As String
		
		Private timestampUltimaModificacionField As String
		
		Private estadoRegistroField As EstadoRegistroSIIType
		
		Private codigoErrorRegistroField As String
		
		Private descripcionErrorRegistroField As String
		
		Public Property EstadoCuadre() As EstadoCuadreType
			Get
				Return Me.estadoCuadreField
			End Get
			Set(ByVal value As EstadoCuadreType)
				Me.estadoCuadreField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property EstadoCuadreSpecified() As Boolean
			Get
				Return Me.estadoCuadreFieldSpecified
			End Get
			Set(ByVal value As Boolean)
				Me.estadoCuadreFieldSpecified = value
			End Set
		End Property
		
		Public Property TimestampEstadoCuadre() As String
			Get
				Return Me.timestampEstadoCuadreField
			End Get
			Set(ByVal value As String)
				Me.timestampEstadoCuadreField = value
			End Set
		End Property
		
		Public Property TimestampUltimaModificacion() As String
			Get
				Return Me.timestampUltimaModificacionField
			End Get
			Set(ByVal value As String)
				Me.timestampUltimaModificacionField = value
			End Set
		End Property
		
		Public Property EstadoRegistro() As EstadoRegistroSIIType
			Get
				Return Me.estadoRegistroField
			End Get
			Set(ByVal value As EstadoRegistroSIIType)
				Me.estadoRegistroField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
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
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
	Public Class DatosDescuadreContraparteType
		
		Private sumBaseImponibleISPField As String
		
		Private sumBaseImponibleField As String
		
		Private sumCuotaField As String
		
		Private sumCuotaRecargoEquivalenciaField As String
		
		Private importeTotalField As String
		
		Public Property SumBaseImponibleISP() As String
			Get
				Return Me.sumBaseImponibleISPField
			End Get
			Set(ByVal value As String)
				Me.sumBaseImponibleISPField = value
			End Set
		End Property
		
		Public Property SumBaseImponible() As String
			Get
				Return Me.sumBaseImponibleField
			End Get
			Set(ByVal value As String)
				Me.sumBaseImponibleField = value
			End Set
		End Property
		
		Public Property SumCuota() As String
			Get
				Return Me.sumCuotaField
			End Get
			Set(ByVal value As String)
				Me.sumCuotaField = value
			End Set
		End Property
		
		Public Property SumCuotaRecargoEquivalencia() As String
			Get
				Return Me.sumCuotaRecargoEquivalenciaField
			End Get
			Set(ByVal value As String)
				Me.sumCuotaRecargoEquivalenciaField = value
			End Set
		End Property
		
		Public Property ImporteTotal() As String
			Get
				Return Me.importeTotalField
			End Get
			Set(ByVal value As String)
				Me.importeTotalField = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
	Public Class RegistroRespuestaConsultaEmitidasType
		
		Private iDFacturaField As IDFacturaExpedidaType
		
		Private datosFacturaEmitidaField As FacturaRespuestaExpedidaType
		
		Private datosPresentacionField As DatosPresentacion2Type
		
		Private estadoFacturaField As EstadoFacturaType
		
		Private datosDescuadreContraparteField As DatosDescuadreContraparteType
		
		Public Property IDFactura() As IDFacturaExpedidaType
			Get
				Return Me.iDFacturaField
			End Get
			Set(ByVal value As IDFacturaExpedidaType)
				Me.iDFacturaField = value
			End Set
		End Property
		
		Public Property DatosFacturaEmitida() As FacturaRespuestaExpedidaType
			Get
				Return Me.datosFacturaEmitidaField
			End Get
			Set(ByVal value As FacturaRespuestaExpedidaType)
				Me.datosFacturaEmitidaField = value
			End Set
		End Property
		
		Public Property DatosPresentacion() As DatosPresentacion2Type
			Get
				Return Me.datosPresentacionField
			End Get
			Set(ByVal value As DatosPresentacion2Type)
				Me.datosPresentacionField = value
			End Set
		End Property
		
		Public Property EstadoFactura() As EstadoFacturaType
			Get
				Return Me.estadoFacturaField
			End Get
			Set(ByVal value As EstadoFacturaType)
				Me.estadoFacturaField = value
			End Set
		End Property
		
		Public Property DatosDescuadreContraparte() As DatosDescuadreContraparteType
			Get
				Return Me.datosDescuadreContraparteField
			End Get
			Set(ByVal value As DatosDescuadreContraparteType)
				Me.datosDescuadreContraparteField = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
	Public Class IDFacturaExpedidaType
		
		Private iDEmisorFacturaField As IDFacturaExpedidaTypeIDEmisorFactura
		
		Private numSerieFacturaEmisorField As String
		
		Private numSerieFacturaEmisorResumenFinField As String
		
		Private fechaExpedicionFacturaEmisorField As String
		
		Public Property IDEmisorFactura() As IDFacturaExpedidaTypeIDEmisorFactura
			Get
				Return Me.iDEmisorFacturaField
			End Get
			Set(ByVal value As IDFacturaExpedidaTypeIDEmisorFactura)
				Me.iDEmisorFacturaField = value
			End Set
		End Property
		
		Public Property NumSerieFacturaEmisor() As String
			Get
				Return Me.numSerieFacturaEmisorField
			End Get
			Set(ByVal value As String)
				Me.numSerieFacturaEmisorField = value
			End Set
		End Property
		
		Public Property NumSerieFacturaEmisorResumenFin() As String
			Get
				Return Me.numSerieFacturaEmisorResumenFinField
			End Get
			Set(ByVal value As String)
				Me.numSerieFacturaEmisorResumenFinField = value
			End Set
		End Property
		
		Public Property FechaExpedicionFacturaEmisor() As String
			Get
				Return Me.fechaExpedicionFacturaEmisorField
			End Get
			Set(ByVal value As String)
				Me.fechaExpedicionFacturaEmisorField = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
	Public Class IDFacturaExpedidaTypeIDEmisorFactura
		
		Private nIFField As String
		
		Public Property NIF() As String
			Get
				Return Me.nIFField
			End Get
			Set(ByVal value As String)
				Me.nIFField = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
	Public Class LRFiltroInmueblesAdicionalesType
		
		Private iDFacturaField As IDFacturaExpedidaBCType
		
		Public Property IDFactura() As IDFacturaExpedidaBCType
			Get
				Return Me.iDFacturaField
			End Get
			Set(ByVal value As IDFacturaExpedidaBCType)
				Me.iDFacturaField = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
	Public Class IDFacturaExpedidaBCType
		
		Private iDEmisorFacturaField As IDFacturaExpedidaBCTypeIDEmisorFactura
		
		Private numSerieFacturaEmisorField As String
		
		Private fechaExpedicionFacturaEmisorField As String
		
		Public Property IDEmisorFactura() As IDFacturaExpedidaBCTypeIDEmisorFactura
			Get
				Return Me.iDEmisorFacturaField
			End Get
			Set(ByVal value As IDFacturaExpedidaBCTypeIDEmisorFactura)
				Me.iDEmisorFacturaField = value
			End Set
		End Property
		
		Public Property NumSerieFacturaEmisor() As String
			Get
				Return Me.numSerieFacturaEmisorField
			End Get
			Set(ByVal value As String)
				Me.numSerieFacturaEmisorField = value
			End Set
		End Property
		
		Public Property FechaExpedicionFacturaEmisor() As String
			Get
				Return Me.fechaExpedicionFacturaEmisorField
			End Get
			Set(ByVal value As String)
				Me.fechaExpedicionFacturaEmisorField = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
	Public Class IDFacturaExpedidaBCTypeIDEmisorFactura
		
		Private nIFField As String
		
		Public Property NIF() As String
			Get
				Return Me.nIFField
			End Get
			Set(ByVal value As String)
				Me.nIFField = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
	Public Class LRFiltroPagosType
		
		Private iDFacturaField As IDFacturaRecibidaNombreBCType
		
		Private clavePaginacionField As Double
		
		Private clavePaginacionFieldSpecified As Boolean
		
		Public Property IDFactura() As IDFacturaRecibidaNombreBCType
			Get
				Return Me.iDFacturaField
			End Get
			Set(ByVal value As IDFacturaRecibidaNombreBCType)
				Me.iDFacturaField = value
			End Set
		End Property
		
		Public Property ClavePaginacion() As Double
			Get
				Return Me.clavePaginacionField
			End Get
			Set(ByVal value As Double)
				Me.clavePaginacionField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property ClavePaginacionSpecified() As Boolean
			Get
				Return Me.clavePaginacionFieldSpecified
			End Get
			Set(ByVal value As Boolean)
				Me.clavePaginacionFieldSpecified = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
	Public Class LRFiltroCobrosType
		
		Private iDFacturaField As IDFacturaExpedidaBCType
		
		Private clavePaginacionField As Double
		
		Private clavePaginacionFieldSpecified As Boolean
		
		Public Property IDFactura() As IDFacturaExpedidaBCType
			Get
				Return Me.iDFacturaField
			End Get
			Set(ByVal value As IDFacturaExpedidaBCType)
				Me.iDFacturaField = value
			End Set
		End Property
		
		Public Property ClavePaginacion() As Double
			Get
				Return Me.clavePaginacionField
			End Get
			Set(ByVal value As Double)
				Me.clavePaginacionField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
		Public Property ClavePaginacionSpecified() As Boolean
			Get
				Return Me.clavePaginacionFieldSpecified
			End Get
			Set(ByVal value As Boolean)
				Me.clavePaginacionFieldSpecified = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
	Public Class ClavePaginacionBienType
		
		Private iDEmisorFacturaField As ClavePaginacionBienTypeIDEmisorFactura
		
		Private numSerieFacturaEmisorField As String
		
		Private fechaExpedicionFacturaEmisorField As String
		
		Private identificacionBienField As String
		
		Public Property IDEmisorFactura() As ClavePaginacionBienTypeIDEmisorFactura
			Get
				Return Me.iDEmisorFacturaField
			End Get
			Set(ByVal value As ClavePaginacionBienTypeIDEmisorFactura)
				Me.iDEmisorFacturaField = value
			End Set
		End Property
		
		Public Property NumSerieFacturaEmisor() As String
			Get
				Return Me.numSerieFacturaEmisorField
			End Get
			Set(ByVal value As String)
				Me.numSerieFacturaEmisorField = value
			End Set
		End Property
		
		Public Property FechaExpedicionFacturaEmisor() As String
			Get
				Return Me.fechaExpedicionFacturaEmisorField
			End Get
			Set(ByVal value As String)
				Me.fechaExpedicionFacturaEmisorField = value
			End Set
		End Property
		
		Public Property IdentificacionBien() As String
			Get
				Return Me.identificacionBienField
			End Get
			Set(ByVal value As String)
				Me.identificacionBienField = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
	Public Class ClavePaginacionBienTypeIDEmisorFactura
		
		Private nombreRazonField As String
		
		Private itemField As Object
		
		Public Property NombreRazon() As String
			Get
				Return Me.nombreRazonField
			End Get
			Set(ByVal value As String)
				Me.nombreRazonField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)),  _
		 System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))>  _
		Public Property Item() As Object
			Get
				Return Me.itemField
			End Get
			Set(ByVal value As Object)
				Me.itemField = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
	Public Class IDFacturaConsulta1Type
		
		Private iDEmisorFacturaField As IDFacturaConsulta1TypeIDEmisorFactura
		
		Private numSerieFacturaEmisorField As String
		
		Private fechaExpedicionFacturaEmisorField As String
		
		Public Property IDEmisorFactura() As IDFacturaConsulta1TypeIDEmisorFactura
			Get
				Return Me.iDEmisorFacturaField
			End Get
			Set(ByVal value As IDFacturaConsulta1TypeIDEmisorFactura)
				Me.iDEmisorFacturaField = value
			End Set
		End Property
		
		Public Property NumSerieFacturaEmisor() As String
			Get
				Return Me.numSerieFacturaEmisorField
			End Get
			Set(ByVal value As String)
				Me.numSerieFacturaEmisorField = value
			End Set
		End Property
		
		Public Property FechaExpedicionFacturaEmisor() As String
			Get
				Return Me.fechaExpedicionFacturaEmisorField
			End Get
			Set(ByVal value As String)
				Me.fechaExpedicionFacturaEmisorField = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
	Public Class IDFacturaConsulta1TypeIDEmisorFactura
		
		Private nombreRazonField As String
		
		Private itemField As Object
		
		Public Property NombreRazon() As String
			Get
				Return Me.nombreRazonField
			End Get
			Set(ByVal value As String)
				Me.nombreRazonField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),  _
		 System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>  _
		Public Property Item() As Object
			Get
				Return Me.itemField
			End Get
			Set(ByVal value As Object)
				Me.itemField = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
	Public Class RangoFechaPresentacionType
		
		Private desdeField As String
		
		Private hastaField As String
		
		Public Property Desde() As String
			Get
				Return Me.desdeField
			End Get
			Set(ByVal value As String)
				Me.desdeField = value
			End Set
		End Property
		
		Public Property Hasta() As String
			Get
				Return Me.hastaField
			End Get
			Set(ByVal value As String)
				Me.hastaField = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
	Public Class ContraparteConsultaType
		
		Private nombreRazonField As String
		
		Private itemField As Object
		
		Public Property NombreRazon() As String
			Get
				Return Me.nombreRazonField
			End Get
			Set(ByVal value As String)
				Me.nombreRazonField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)),  _
		 System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))>  _
		Public Property Item() As Object
			Get
				Return Me.itemField
			End Get
			Set(ByVal value As Object)
				Me.itemField = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
	Public Class IDFacturaConsulta2Type
		
		Private numSerieFacturaEmisorField As String
		
		Private fechaExpedicionFacturaEmisorField As String
		
		Public Property NumSerieFacturaEmisor() As String
			Get
				Return Me.numSerieFacturaEmisorField
			End Get
			Set(ByVal value As String)
				Me.numSerieFacturaEmisorField = value
			End Set
		End Property
		
		Public Property FechaExpedicionFacturaEmisor() As String
			Get
				Return Me.fechaExpedicionFacturaEmisorField
			End Get
			Set(ByVal value As String)
				Me.fechaExpedicionFacturaEmisorField = value
			End Set
		End Property
	End Class
End Namespace
