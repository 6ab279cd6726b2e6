Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace CobrosEmitidos.gipuzkoa
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaCobrosMetalicoType
        
        Private contraparteField As PersonaFisicaJuridicaType
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaCobrosMetalicoType
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaDetOperIntracomunitariaType
        
        Private contraparteField As PersonaFisicaJuridicaType
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class OperacionIntracomunitariaType
        
        Private tipoOperacionField As OperacionIntracomunitariaTypeTipoOperacion
        
        Private claveDeclaradoField As OperacionIntracomunitariaTypeClaveDeclarado
        
        Private estadoMiembroField As CountryMiembroType
        
        Private plazoOperacionField As String
        
        Private descripcionBienesField As String
        
        Private direccionOperadorField As String
        
        Private facturasODocumentacionField As String
        
        Private refExternaField As String
        
        Private numRegistroAcuerdoFacturacionField As String
        
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        
        Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaDetOperIntracomunitariasType
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class IDFacturaComunitariaType
        
        Private iDEmisorFacturaField As IDFacturaComunitariaTypeIDEmisorFactura
        
        Private numSerieFacturaEmisorField As String
        
        Private fechaExpedicionFacturaEmisorField As String
        
        Public Property IDEmisorFactura() As IDFacturaComunitariaTypeIDEmisorFactura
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class IDFacturaComunitariaTypeIDEmisorFactura
        
        Private nombreRazonField As String
        
        Private itemField As Object
        
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set
                Me.nombreRazonField = value
            End Set
        End Property
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaBienesType
        
        Private iDFacturaField As IDFacturaComunitariaType
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class BienDeInversionType
        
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaRecibidasType
        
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class IDFacturaRecibidaType
        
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
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class IDFacturaRecibidaTypeIDEmisorFactura
        
        Private itemField As Object
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class FacturaRespuestaRecibidaType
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class DesgloseFacturaRecibidasType
        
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class DetalleIVARecibida2Type
        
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class DetalleIVARecibidaType
        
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
    
End Namespace
