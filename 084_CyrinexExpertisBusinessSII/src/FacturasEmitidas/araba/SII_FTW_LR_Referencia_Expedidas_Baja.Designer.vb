Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FacturasEmitidas.araba
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Public Class LRBajaCobrosMetalicoType
        Inherits RegistroSii
        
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
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Public Class LRCobrosMetalicoType
        Inherits RegistroSii
        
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
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Public Class LRBajaAgenciasViajesType
        Inherits RegistroSii
        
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
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Public Class LRAgenciasViajesType
        Inherits RegistroSii
        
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
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Public Class LRBajaBienesInversionType
        Inherits RegistroSii
        
        Private iDFacturaField As IDFacturaComunitariaType
        
        Private identificacionBienField As String
        
        Private refExternaField As String
        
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Public Class LRBienesInversionType
        Inherits RegistroSii
        
        Private iDFacturaField As IDFacturaComunitariaType
        
        Private bienesInversionField As BienDeInversionType
        
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        Public Property BienesInversion() As BienDeInversionType
            Get
                Return Me.bienesInversionField
            End Get
            Set
                Me.bienesInversionField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Public Class LRBajaRecibidasType
        Inherits RegistroSii
        
        Private iDFacturaField As IDFacturaRecibidaNombreBCType
        
        Private refExternaField As String
        
        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Public Class LRFacturasRecibidasType
        Inherits RegistroSii
        
        Private iDFacturaField As IDFacturaRecibidaType
        
        Private facturaRecibidaField As FacturaRecibidaType
        
        Public Property IDFactura() As IDFacturaRecibidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        Public Property FacturaRecibida() As FacturaRecibidaType
            Get
                Return Me.facturaRecibidaField
            End Get
            Set
                Me.facturaRecibidaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class FacturaRecibidaType
        Inherits FacturaType
        
        Private desgloseFacturaField As DesgloseFacturaRecibidasType
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        Private fechaRegContableField As String
        
        Private cuotaDeducibleField As String
        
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaExpedidaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRecibidaType))>  _
    Public Class FacturaType
        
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
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class FacturaExpedidaType
        Inherits FacturaType
        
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
        
        Private tipoDesgloseField As FacturaExpedidaTypeTipoDesglose
        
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
        
        Public Property TipoDesglose() As FacturaExpedidaTypeTipoDesglose
            Get
                Return Me.tipoDesgloseField
            End Get
            Set
                Me.tipoDesgloseField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Public Class FacturaExpedidaTypeTipoDesglose
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")>  _
    Public Class LRBajaExpedidasType
        Inherits RegistroSii
        
        Private iDFacturaField As IDFacturaExpedidaBCType
        
        Private refExternaField As String
        
        Public Property IDFactura() As IDFacturaExpedidaBCType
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
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRConsultaAgenciasViajesType
        Inherits ConsultaInformacion
        
        Private filtroConsultaField As LRFiltroAgenciasViajesType
        
        Public Property FiltroConsulta() As LRFiltroAgenciasViajesType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRConsultaCobrosMetalicoType
        Inherits ConsultaInformacion
        
        Private filtroConsultaField As LRFiltroCobrosMetalicoType
        
        Public Property FiltroConsulta() As LRFiltroCobrosMetalicoType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRConsultaDetOperIntracomunitariasType
        Inherits ConsultaInformacion
        
        Private filtroConsultaField As LRFiltroDetOperIntracomunitariasType
        
        Public Property FiltroConsulta() As LRFiltroDetOperIntracomunitariasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRConsultaBienesInversionType
        Inherits ConsultaInformacion
        
        Private filtroConsultaField As LRFiltroBienInversionType
        
        Public Property FiltroConsulta() As LRFiltroBienInversionType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRConsultaEmitidasType
        Inherits ConsultaInformacion
        
        Private filtroConsultaField As LRFiltroEmitidasType
        
        Public Property FiltroConsulta() As LRFiltroEmitidasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Public Class LRConsultaRecibidasType
        Inherits ConsultaInformacion
        
        Private filtroConsultaField As LRFiltroRecibidasType
        
        Public Property FiltroConsulta() As LRFiltroRecibidasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaOperacionesSegurosBajaType
        
        Private periodoLiquidacionField As RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        Private claveOperacionField As ClaveOperacionType
        
        Private estadoRegistroField As EstadoRegistroType
        
        Private codigoErrorRegistroField As String
        
        Private descripcionErrorRegistroField As String
        
        Private cSVField As String
        
        Public Property PeriodoLiquidacion() As RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion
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
        
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set
                Me.claveOperacionField = value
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
    End Class
    
End Namespace
