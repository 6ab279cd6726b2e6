Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization
Imports System

Namespace OpTrascendenciaTributaria.araba
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class BienDeInversionType
		
		Private identificacionBienField As String
		
		Private fechaInicioUtilizacionField As String
		
		Private prorrataAnualDefinitivaField As String
		
		Private regularizacionAnualDeduccionField As String
		
		Private identificacionEntregaField As String
		
		Private regularizacionDeduccionEfectuadaField As String
		
		Private refExternaField As String
		
		Private numRegistroAcuerdoFacturacionField As String
		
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
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaRecibidasType
		
		Private iDFacturaField As IDFacturaRecibidaType
		
		Private datosFacturaRecibidaField As FacturaRespuestaRecibidaType
		
		Private datosPresentacionField As DatosPresentacion2Type
		
		Private estadoFacturaField As EstadoFacturaType
		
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
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaRecibidaType
		
		Private iDEmisorFacturaField As IDFacturaRecibidaTypeIDEmisorFactura
		
		Private numSerieFacturaEmisorField As String
		
		Private numSerieFacturaEmisorResumenFinField As String
		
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
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaRecibidaTypeIDEmisorFactura
		
		Private itemField As Object
		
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
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class FacturaRespuestaRecibidaType
		Inherits FacturaRespuestaType
		
		Private desgloseFacturaField As DesgloseFacturaRecibidasType
		
		Private contraparteField As PersonaFisicaJuridicaType
		
		Private fechaRegContableField As String
		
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
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class DesgloseFacturaRecibidasType
		
		Private inversionSujetoPasivoField() As DetalleIVARecibida2Type
		
		Private desgloseIVAField() As DetalleIVARecibidaType
		
		<System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=false)>  _
        Public Property InversionSujetoPasivo() As DetalleIVARecibida2Type()
			Get
				Return Me.inversionSujetoPasivoField
			End Get
			Set
				Me.inversionSujetoPasivoField = value
			End Set
		End Property
		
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
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class DetalleIVARecibida2Type
		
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
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class DetalleIVARecibidaType
		
		Private tipoImpositivoField As String
		
		Private baseImponibleField As String
		
		Private cuotaSoportadaField As String
		
		Private tipoRecargoEquivalenciaField As String
		
		Private cuotaRecargoEquivalenciaField As String
		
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
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaClienteType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaProveedorType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaRecibidaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaExpedidaType))>  _
    Partial Public Class FacturaRespuestaType
		
		Private tipoFacturaField As ClaveTipoFacturaType
		
		Private tipoRectificativaField As ClaveTipoRectificativaType
		
		Private tipoRectificativaFieldSpecified As Boolean
		
		Private facturasAgrupadasField() As IDFacturaARType
		
		Private facturasRectificadasField() As IDFacturaARType
		
		Private importeRectificacionField As DesgloseRectificacionType
		
		Private fechaOperacionField As String
		
		Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType
		
		Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType
		
		Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean
		
		Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType
		
		Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean
		
		Private numRegistroAcuerdoFacturacionField As String
		
		Private importeTotalField As String
		
		Private baseImponibleACosteField As String
		
		Private descripcionOperacionField As String
		
		Private refExternaField As String
		
		Private facturaSimplificadaArticulos72_73Field As SimplificadaCualificadaType
		
		Private facturaSimplificadaArticulos72_73FieldSpecified As Boolean
		
		Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
		
		Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType
		
		Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean
		
		Private macrodatoField As MacrodatoType
		
		Private macrodatoFieldSpecified As Boolean
		
		Public Property TipoFactura() As ClaveTipoFacturaType
			Get
				Return Me.tipoFacturaField
			End Get
			Set
				Me.tipoFacturaField = value
			End Set
		End Property
		
		Public Property TipoRectificativa() As ClaveTipoRectificativaType
			Get
				Return Me.tipoRectificativaField
			End Get
			Set
				Me.tipoRectificativaField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TipoRectificativaSpecified() As Boolean
			Get
				Return Me.tipoRectificativaFieldSpecified
			End Get
			Set
				Me.tipoRectificativaFieldSpecified = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=false)>  _
        Public Property FacturasAgrupadas() As IDFacturaARType()
			Get
				Return Me.facturasAgrupadasField
			End Get
			Set
				Me.facturasAgrupadasField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=false)>  _
        Public Property FacturasRectificadas() As IDFacturaARType()
			Get
				Return Me.facturasRectificadasField
			End Get
			Set
				Me.facturasRectificadasField = value
			End Set
		End Property
		
		Public Property ImporteRectificacion() As DesgloseRectificacionType
			Get
				Return Me.importeRectificacionField
			End Get
			Set
				Me.importeRectificacionField = value
			End Set
		End Property
		
		Public Property FechaOperacion() As String
			Get
				Return Me.fechaOperacionField
			End Get
			Set
				Me.fechaOperacionField = value
			End Set
		End Property
		
		Public Property ClaveRegimenEspecialOTrascendencia() As IdOperacionesTrascendenciaTributariaType
			Get
				Return Me.claveRegimenEspecialOTrascendenciaField
			End Get
			Set
				Me.claveRegimenEspecialOTrascendenciaField = value
			End Set
		End Property
		
		Public Property ClaveRegimenEspecialOTrascendenciaAdicional1() As IdOperacionesTrascendenciaTributariaType
			Get
				Return Me.claveRegimenEspecialOTrascendenciaAdicional1Field
			End Get
			Set
				Me.claveRegimenEspecialOTrascendenciaAdicional1Field = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1Specified() As Boolean
			Get
				Return Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified
			End Get
			Set
				Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified = value
			End Set
		End Property
		
		Public Property ClaveRegimenEspecialOTrascendenciaAdicional2() As IdOperacionesTrascendenciaTributariaType
			Get
				Return Me.claveRegimenEspecialOTrascendenciaAdicional2Field
			End Get
			Set
				Me.claveRegimenEspecialOTrascendenciaAdicional2Field = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2Specified() As Boolean
			Get
				Return Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified
			End Get
			Set
				Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified = value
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
		
		Public Property ImporteTotal() As String
			Get
				Return Me.importeTotalField
			End Get
			Set
				Me.importeTotalField = value
			End Set
		End Property
		
		Public Property BaseImponibleACoste() As String
			Get
				Return Me.baseImponibleACosteField
			End Get
			Set
				Me.baseImponibleACosteField = value
			End Set
		End Property
		
		Public Property DescripcionOperacion() As String
			Get
				Return Me.descripcionOperacionField
			End Get
			Set
				Me.descripcionOperacionField = value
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
		
		<System.Xml.Serialization.XmlElementAttribute("FacturaSimplificadaArticulos7.2_7.3")>  _
        Public Property FacturaSimplificadaArticulos72_73() As SimplificadaCualificadaType
			Get
				Return Me.facturaSimplificadaArticulos72_73Field
			End Get
			Set
				Me.facturaSimplificadaArticulos72_73Field = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaSimplificadaArticulos72_73Specified() As Boolean
			Get
				Return Me.facturaSimplificadaArticulos72_73FieldSpecified
			End Get
			Set
				Me.facturaSimplificadaArticulos72_73FieldSpecified = value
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
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
			Get
				Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
			End Get
			Set
				Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
			End Set
		End Property
		
		Public Property Macrodato() As MacrodatoType
			Get
				Return Me.macrodatoField
			End Get
			Set
				Me.macrodatoField = value
			End Set
		End Property
		
		<System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MacrodatoSpecified() As Boolean
			Get
				Return Me.macrodatoFieldSpecified
			End Get
			Set
				Me.macrodatoFieldSpecified = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaARType
		
		Private numSerieFacturaEmisorField As String
		
		Private fechaExpedicionFacturaEmisorField As String
		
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
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class DesgloseRectificacionType
		
		Private baseRectificadaField As String
		
		Private cuotaRectificadaField As String
		
		Private cuotaRecargoRectificadoField As String
		
		Public Property BaseRectificada() As String
			Get
				Return Me.baseRectificadaField
			End Get
			Set
				Me.baseRectificadaField = value
			End Set
		End Property
		
		Public Property CuotaRectificada() As String
			Get
				Return Me.cuotaRectificadaField
			End Get
			Set
				Me.cuotaRectificadaField = value
			End Set
		End Property
		
		Public Property CuotaRecargoRectificado() As String
			Get
				Return Me.cuotaRecargoRectificadoField
			End Get
			Set
				Me.cuotaRecargoRectificadoField = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class FacturaRespuestaInformadaProveedorType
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
		
		Private tipoDesgloseField As FacturaRespuestaInformadaProveedorTypeTipoDesglose
		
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
		
		Public Property TipoDesglose() As FacturaRespuestaInformadaProveedorTypeTipoDesglose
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
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class FacturaRespuestaInformadaProveedorTypeTipoDesglose
		
		Private itemField As Object
		
		<System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType)),  _
         System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType))>  _
        Public Property Item() As Object
			Get
				Return Me.itemField
			End Get
			Set
				Me.itemField = value
			End Set
		End Property
	End Class
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class TipoSinDesgloseType
		
		Private sujetaField As SujetaType
		
		Private noSujetaField As NoSujetaType
		
		Public Property Sujeta() As SujetaType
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
	
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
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
	
End Namespace
