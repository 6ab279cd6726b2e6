Option Compare Text
Option Strict On
Option Explicit On


Imports System.Xml.Serialization

Namespace OpTrascendenciaTributaria.gipuzkoa

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Partial Public Class SujetaType
	
	Private exentaField() As DetalleExentaType
	
	Private noExentaField As SujetaTypeNoExenta
	
	<System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=false)>  _
	Public Property Exenta() As DetalleExentaType()
		Get
			Return Me.exentaField
		End Get
		Set
			Me.exentaField = value
		End Set
	End Property
	
	Public Property NoExenta() As SujetaTypeNoExenta
		Get
			Return Me.noExentaField
		End Get
		Set
			Me.noExentaField = value
		End Set
	End Property
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Partial Public Class DetalleExentaType
	
	Private causaExencionField As CausaExencionType
	
	Private causaExencionFieldSpecified As Boolean
	
	Private baseImponibleField As String
	
	Public Property CausaExencion() As CausaExencionType
		Get
			Return Me.causaExencionField
		End Get
		Set
			Me.causaExencionField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
	Public Property CausaExencionSpecified() As Boolean
		Get
			Return Me.causaExencionFieldSpecified
		End Get
		Set
			Me.causaExencionFieldSpecified = value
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
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Partial Public Class SujetaTypeNoExenta
	
	Private tipoNoExentaField As TipoOperacionSujetaNoExentaType
	
	Private desgloseIVAField() As DetalleIVAEmitidaType
	
	Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
		Get
			Return Me.tipoNoExentaField
		End Get
		Set
			Me.tipoNoExentaField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=false)>  _
	Public Property DesgloseIVA() As DetalleIVAEmitidaType()
		Get
			Return Me.desgloseIVAField
		End Get
		Set
			Me.desgloseIVAField = value
		End Set
	End Property
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Partial Public Class DetalleIVAEmitidaType
	
	Private tipoImpositivoField As String
	
	Private baseImponibleField As String
	
	Private cuotaRepercutidaField As String
	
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
	
	Public Property CuotaRepercutida() As String
		Get
			Return Me.cuotaRepercutidaField
		End Get
		Set
			Me.cuotaRepercutidaField = value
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

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Partial Public Class NoSujetaType
	
	Private importePorArticulos7_14_OtrosField As String
	
	Private importeTAIReglasLocalizacionField As String
	
	Public Property ImportePorArticulos7_14_Otros() As String
		Get
			Return Me.importePorArticulos7_14_OtrosField
		End Get
		Set
			Me.importePorArticulos7_14_OtrosField = value
		End Set
	End Property
	
	Public Property ImporteTAIReglasLocalizacion() As String
		Get
			Return Me.importeTAIReglasLocalizacionField
		End Get
		Set
			Me.importeTAIReglasLocalizacionField = value
		End Set
	End Property
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Partial Public Class TipoConDesgloseType
	
	Private prestacionServiciosField As TipoSinDesglosePrestacionType
	
	Private entregaField As TipoSinDesgloseType
	
	Public Property PrestacionServicios() As TipoSinDesglosePrestacionType
		Get
			Return Me.prestacionServiciosField
		End Get
		Set
			Me.prestacionServiciosField = value
		End Set
	End Property
	
	Public Property Entrega() As TipoSinDesgloseType
		Get
			Return Me.entregaField
		End Get
		Set
			Me.entregaField = value
		End Set
	End Property
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Partial Public Class TipoSinDesglosePrestacionType
	
	Private sujetaField As SujetaPrestacionType
	
	Private noSujetaField As NoSujetaType
	
	Public Property Sujeta() As SujetaPrestacionType
		Get
			Return Me.sujetaField
		End Get
		Set
			Me.sujetaField = value
		End Set
	End Property
	
	Public Property NoSujeta() As NoSujetaType
		Get
			Return Me.noSujetaField
		End Get
		Set
			Me.noSujetaField = value
		End Set
	End Property
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Partial Public Class SujetaPrestacionType
	
	Private exentaField() As DetalleExentaType
	
	Private noExentaField As SujetaPrestacionTypeNoExenta
	
	<System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=false)>  _
	Public Property Exenta() As DetalleExentaType()
		Get
			Return Me.exentaField
		End Get
		Set
			Me.exentaField = value
		End Set
	End Property
	
	Public Property NoExenta() As SujetaPrestacionTypeNoExenta
		Get
			Return Me.noExentaField
		End Get
		Set
			Me.noExentaField = value
		End Set
	End Property
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Partial Public Class SujetaPrestacionTypeNoExenta
	
	Private tipoNoExentaField As TipoOperacionSujetaNoExentaType
	
	Private desgloseIVAField() As DetalleIVAEmitidaPrestacionType
	
	Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
		Get
			Return Me.tipoNoExentaField
		End Get
		Set
			Me.tipoNoExentaField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=false)>  _
	Public Property DesgloseIVA() As DetalleIVAEmitidaPrestacionType()
		Get
			Return Me.desgloseIVAField
		End Get
		Set
			Me.desgloseIVAField = value
		End Set
	End Property
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Partial Public Class DetalleIVAEmitidaPrestacionType
	
	Private tipoImpositivoField As String
	
	Private baseImponibleField As String
	
	Private cuotaRepercutidaField As String
	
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
	
	Public Property CuotaRepercutida() As String
		Get
			Return Me.cuotaRepercutidaField
		End Get
		Set
			Me.cuotaRepercutidaField = value
		End Set
	End Property
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
Partial Public Class FacturaRespuestaInformadaClienteType
	Inherits FacturaRespuestaType
	
	Private desgloseFacturaField As DesgloseFacturaRecibidasType
	
	Private fechaRegContableField As String
	
	Private pagosField As FacturaARType
	
	Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
		Get
			Return Me.desgloseFacturaField
		End Get
		Set
			Me.desgloseFacturaField = value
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
	
	Public Property Pagos() As FacturaARType
		Get
			Return Me.pagosField
		End Get
		Set
			Me.pagosField = value
		End Set
	End Property
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
Partial Public Class FacturaRespuestaExpedidaType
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
		Set
			Me.datosInmuebleField = value
		End Set
	End Property
	
	Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
		Get
			Return Me.importeTransmisionInmueblesSujetoAIVAField
		End Get
		Set
			Me.importeTransmisionInmueblesSujetoAIVAField = value
		End Set
	End Property
	
	Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
		Get
			Return Me.emitidaPorTercerosODestinatarioField
		End Get
		Set
			Me.emitidaPorTercerosODestinatarioField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
	Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
		Get
			Return Me.emitidaPorTercerosODestinatarioFieldSpecified
		End Get
		Set
			Me.emitidaPorTercerosODestinatarioFieldSpecified = value
		End Set
	End Property
	
	Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
		Get
			Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
		End Get
		Set
			Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
	Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
		Get
			Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
		End Get
		Set
			Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
		End Set
	End Property
	
	Public Property VariosDestinatarios() As VariosDestinatariosType
		Get
			Return Me.variosDestinatariosField
		End Get
		Set
			Me.variosDestinatariosField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
	Public Property VariosDestinatariosSpecified() As Boolean
		Get
			Return Me.variosDestinatariosFieldSpecified
		End Get
		Set
			Me.variosDestinatariosFieldSpecified = value
		End Set
	End Property
	
	Public Property Cupon() As CuponType
		Get
			Return Me.cuponField
		End Get
		Set
			Me.cuponField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
	Public Property CuponSpecified() As Boolean
		Get
			Return Me.cuponFieldSpecified
		End Get
		Set
			Me.cuponFieldSpecified = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")>  _
	Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
		Get
			Return Me.facturaSinIdentifDestinatarioAritculo61dField
		End Get
		Set
			Me.facturaSinIdentifDestinatarioAritculo61dField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
	Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
		Get
			Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
		End Get
		Set
			Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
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
	
	Public Property TipoDesglose() As FacturaRespuestaExpedidaTypeTipoDesglose
		Get
			Return Me.tipoDesgloseField
		End Get
		Set
			Me.tipoDesgloseField = value
		End Set
	End Property
	
	Public Property Cobros() As FacturaARType
		Get
			Return Me.cobrosField
		End Get
		Set
			Me.cobrosField = value
		End Set
	End Property
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
Partial Public Class FacturaRespuestaExpedidaTypeTipoDesglose
	
	Private itemField As Object
	
	<System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType)),  _
	 System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType))>  _
	Public Property Item() As Object
		Get
			Return Me.itemField
		End Get
		Set
			Me.itemField = value
		End Set
	End Property
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
Partial Public Class EstadoFacturaType
	
	Private estadoCuadreField As EstadoCuadreType
	
	Private estadoCuadreFieldSpecified As Boolean
	
	Private timestampEstadoCuadreField As String
	
	Private timestampUltimaModificacionField As String
	
	Private estadoRegistroField As EstadoRegistroSIIType1
	
	Private codigoErrorRegistroField As String
	
	Private descripcionErrorRegistroField As String
	
	Public Property EstadoCuadre() As EstadoCuadreType
		Get
			Return Me.estadoCuadreField
		End Get
		Set
			Me.estadoCuadreField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
	Public Property EstadoCuadreSpecified() As Boolean
		Get
			Return Me.estadoCuadreFieldSpecified
		End Get
		Set
			Me.estadoCuadreFieldSpecified = value
		End Set
	End Property
	
	Public Property TimestampEstadoCuadre() As String
		Get
			Return Me.timestampEstadoCuadreField
		End Get
		Set
			Me.timestampEstadoCuadreField = value
		End Set
	End Property
	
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

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
Partial Public Class DatosDescuadreContraparteType
	
	Private sumBaseImponibleISPField As String
	
	Private sumBaseImponibleField As String
	
	Private sumCuotaField As String
	
	Private sumCuotaRecargoEquivalenciaField As String
	
	Private importeTotalField As String
	
	Public Property SumBaseImponibleISP() As String
		Get
			Return Me.sumBaseImponibleISPField
		End Get
		Set
			Me.sumBaseImponibleISPField = value
		End Set
	End Property
	
	Public Property SumBaseImponible() As String
		Get
			Return Me.sumBaseImponibleField
		End Get
		Set
			Me.sumBaseImponibleField = value
		End Set
	End Property
	
	Public Property SumCuota() As String
		Get
			Return Me.sumCuotaField
		End Get
		Set
			Me.sumCuotaField = value
		End Set
	End Property
	
	Public Property SumCuotaRecargoEquivalencia() As String
		Get
			Return Me.sumCuotaRecargoEquivalenciaField
		End Get
		Set
			Me.sumCuotaRecargoEquivalenciaField = value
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
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
Partial Public Class RegistroRespuestaConsultaEmitidasType
	
	Private iDFacturaField As IDFacturaExpedidaType
	
	Private datosFacturaEmitidaField As FacturaRespuestaExpedidaType
	
	Private datosPresentacionField As DatosPresentacion2Type
	
	Private estadoFacturaField As EstadoFacturaType
	
	Private datosDescuadreContraparteField As DatosDescuadreContraparteType
	
	Public Property IDFactura() As IDFacturaExpedidaType
		Get
			Return Me.iDFacturaField
		End Get
		Set
			Me.iDFacturaField = value
		End Set
	End Property
	
	Public Property DatosFacturaEmitida() As FacturaRespuestaExpedidaType
		Get
			Return Me.datosFacturaEmitidaField
		End Get
		Set
			Me.datosFacturaEmitidaField = value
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

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Partial Public Class IDFacturaExpedidaType
	
	Private iDEmisorFacturaField As IDFacturaExpedidaTypeIDEmisorFactura
	
	Private numSerieFacturaEmisorField As String
	
	Private numSerieFacturaEmisorResumenFinField As String
	
	Private fechaExpedicionFacturaEmisorField As String
	
	Public Property IDEmisorFactura() As IDFacturaExpedidaTypeIDEmisorFactura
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

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Partial Public Class IDFacturaExpedidaTypeIDEmisorFactura
	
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

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
Partial Public Class LRFiltroInmueblesAdicionalesType
	
	Private iDFacturaField As IDFacturaExpedidaBCType
	
	Public Property IDFactura() As IDFacturaExpedidaBCType
		Get
			Return Me.iDFacturaField
		End Get
		Set
			Me.iDFacturaField = value
		End Set
	End Property
End Class

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Partial Public Class IDFacturaExpedidaBCType
	
	Private iDEmisorFacturaField As IDFacturaExpedidaBCTypeIDEmisorFactura
	
	Private numSerieFacturaEmisorField As String
	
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

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Partial Public Class IDFacturaExpedidaBCTypeIDEmisorFactura
	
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

<System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
Partial Public Class LRFiltroPagosType
	
	Private iDFacturaField As IDFacturaRecibidaNombreBCType
	
	Private clavePaginacionField As Double
	
	Private clavePaginacionFieldSpecified As Boolean
	
	Public Property IDFactura() As IDFacturaRecibidaNombreBCType
		Get
			Return Me.iDFacturaField
		End Get
		Set
			Me.iDFacturaField = value
		End Set
	End Property
	
	Public Property ClavePaginacion() As Double
		Get
			Return Me.clavePaginacionField
		End Get
		Set
			Me.clavePaginacionField = value
		End Set
	End Property
	
	<System.Xml.Serialization.XmlIgnoreAttribute()>  _
	Public Property ClavePaginacionSpecified() As Boolean
		Get
			Return Me.clavePaginacionFieldSpecified
		End Get
		Set
			Me.clavePaginacionFieldSpecified = value
		End Set
	End Property
End Class

End Namespace
