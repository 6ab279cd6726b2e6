Option Compare Text

Imports System.Xml.Serialization

Namespace PagosRecibidos
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplic"& _ 
    "aciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroDetOperIntracomunitariasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroAgenciasViajesType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRfacturasEmitidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaExpedidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFacturasRecibidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRecibidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBienesInversionType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaBienesInversionType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRAgenciasViajesType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaAgenciasViajesType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRCobrosMetalicoType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaCobrosMetalicoType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionesSegurosType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRegistroLROperacionesSegurosType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionIntracomunitariaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaOperacionIntracomunitariaType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroEmitidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroRecibidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroBienInversionType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroOperacionesSegurosType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroCobrosMetalicoType))>  _
Public Class RegistroSii
    
    Private periodoLiquidacionField As RegistroSiiPeriodoLiquidacion
    
    '''<remarks/>
    Public Property PeriodoLiquidacion() As RegistroSiiPeriodoLiquidacion
        Get
            Return Me.periodoLiquidacionField
        End Get
        Set
            Me.periodoLiquidacionField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplic"& _ 
    "aciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
Public Class RegistroSiiPeriodoLiquidacion
    
    Private ejercicioField As String
    
    Private periodoField As TipoPeriodoType
    
    '''<remarks/>
    Public Property Ejercicio() As String
        Get
            Return Me.ejercicioField
        End Get
        Set
            Me.ejercicioField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Periodo() As TipoPeriodoType
        Get
            Return Me.periodoField
        End Get
        Set
            Me.periodoField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplic"& _ 
    "aciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
Public Class LRFiltroAgenciasViajesType
    Inherits RegistroSii
    
    Private contraparteField As ContraparteConsultaType
    
    Private fechaPresentacionField As RangoFechaPresentacionType
    
    Private registroModificadoField As FacturaModificadaType
    
    Private registroModificadoFieldSpecified As Boolean
    
    Private clavePaginacionField As LRFiltroAgenciasViajesTypeClavePaginacion
    
    '''<remarks/>
    Public Property Contraparte() As ContraparteConsultaType
        Get
            Return Me.contraparteField
        End Get
        Set
            Me.contraparteField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property FechaPresentacion() As RangoFechaPresentacionType
        Get
            Return Me.fechaPresentacionField
        End Get
        Set
            Me.fechaPresentacionField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property RegistroModificado() As FacturaModificadaType
        Get
            Return Me.registroModificadoField
        End Get
        Set
            Me.registroModificadoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property RegistroModificadoSpecified() As Boolean
        Get
            Return Me.registroModificadoFieldSpecified
        End Get
        Set
            Me.registroModificadoFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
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
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplic"& _ 
    "aciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
Public Class LRFiltroAgenciasViajesTypeClavePaginacion
    
    Private contraparteField As PersonaFisicaJuridicaType
    
    '''<remarks/>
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
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplic"& _ 
    "aciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
Public Class LRFiltroCobrosMetalicoType
    Inherits RegistroSii
    
    Private contraparteField As ContraparteConsultaType
    
    Private fechaPresentacionField As RangoFechaPresentacionType
    
    Private cobroModificadoField As FacturaModificadaType
    
    Private cobroModificadoFieldSpecified As Boolean
    
    Private clavePaginacionField As LRFiltroCobrosMetalicoTypeClavePaginacion
    
    '''<remarks/>
    Public Property Contraparte() As ContraparteConsultaType
        Get
            Return Me.contraparteField
        End Get
        Set
            Me.contraparteField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property FechaPresentacion() As RangoFechaPresentacionType
        Get
            Return Me.fechaPresentacionField
        End Get
        Set
            Me.fechaPresentacionField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property CobroModificado() As FacturaModificadaType
        Get
            Return Me.cobroModificadoField
        End Get
        Set
            Me.cobroModificadoField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property CobroModificadoSpecified() As Boolean
        Get
            Return Me.cobroModificadoFieldSpecified
        End Get
        Set
            Me.cobroModificadoFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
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
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplic"& _ 
    "aciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
Public Class LRFiltroCobrosMetalicoTypeClavePaginacion
    
    Private contraparteField As PersonaFisicaJuridicaType
    
    '''<remarks/>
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
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplic"& _ 
    "aciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
Public Class LRFiltroOperacionesSegurosType
    Inherits RegistroSii
    
    Private contraparteField As ContraparteConsultaType
    
    Private claveOperacionField As ClaveOperacionType
    
    Private claveOperacionFieldSpecified As Boolean
    
    Private fechaPresentacionField As RangoFechaPresentacionType
    
    Private operacionModificadaField As FacturaModificadaType
    
    Private operacionModificadaFieldSpecified As Boolean
    
    Private clavePaginacionField As LRFiltroOperacionesSegurosTypeClavePaginacion
    
    '''<remarks/>
    Public Property Contraparte() As ContraparteConsultaType
        Get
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
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ClaveOperacionSpecified() As Boolean
        Get
            Return Me.claveOperacionFieldSpecified
        End Get
        Set
            Me.claveOperacionFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property FechaPresentacion() As RangoFechaPresentacionType
        Get
            Return Me.fechaPresentacionField
        End Get
        Set
            Me.fechaPresentacionField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property OperacionModificada() As FacturaModificadaType
        Get
            Return Me.operacionModificadaField
        End Get
        Set
            Me.operacionModificadaField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property OperacionModificadaSpecified() As Boolean
        Get
            Return Me.operacionModificadaFieldSpecified
        End Get
        Set
            Me.operacionModificadaFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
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
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplic"& _ 
    "aciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
Public Class LRFiltroOperacionesSegurosTypeClavePaginacion
    
    Private contraparteField As PersonaFisicaJuridicaType
    
    Private claveOperacionField As ClaveOperacionType
    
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
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplic"& _ 
    "aciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")>  _
Public Class LRFiltroDetOperIntracomunitariasType
    Inherits RegistroSii
    
    Private iDFacturaField As IDFacturaConsulta1Type
    
    Private fechaPresentacionField As RangoFechaPresentacionType
    
    Private facturaModificadaField As FacturaModificadaType
    
    Private facturaModificadaFieldSpecified As Boolean
    
    Private clavePaginacionField As IDFacturaComunitariaType
    
    '''<remarks/>
    Public Property IDFactura() As IDFacturaConsulta1Type
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property FechaPresentacion() As RangoFechaPresentacionType
        Get
            Return Me.fechaPresentacionField
        End Get
        Set
            Me.fechaPresentacionField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property FacturaModificada() As FacturaModificadaType
        Get
            Return Me.facturaModificadaField
        End Get
        Set
            Me.facturaModificadaField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property FacturaModificadaSpecified() As Boolean
        Get
            Return Me.facturaModificadaFieldSpecified
        End Get
        Set
            Me.facturaModificadaFieldSpecified = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property ClavePaginacion() As IDFacturaComunitariaType
        Get
            Return Me.clavePaginacionField
        End Get
        Set
            Me.clavePaginacionField = value
        End Set
    End Property
End Class

End Namespace
