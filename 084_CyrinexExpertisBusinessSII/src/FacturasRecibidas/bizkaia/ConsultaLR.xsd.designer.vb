Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace FacturasRecibidas.bizkaia

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaPagosType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaCobrosType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaPagosType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInmueblesAdicionalesType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaCobrosType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaRecibidasType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaEmitidasType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaBienesInversionType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaDetOperIntracomunitariasType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaCobrosMetalicoType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaAgenciasViajesType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaLROperacionesSegurosType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType))> _
Partial Public Class ConsultaInformacion

    Private cabeceraField As CabeceraConsultaSii

    Public Property Cabecera() As CabeceraConsultaSii
        Get
            Return Me.cabeceraField
        End Get
        Set(ByVal value As CabeceraConsultaSii)
            Me.cabeceraField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType))> _
Partial Public Class RespuestaConsultaFacturaPagosType
    Inherits ConsultaInformacion

    Private iDFacturaField As IDFacturaRecibidaNombreBCType

    Private indicadorPaginacionField As IndicadorPaginacionType

    Private resultadoConsultaField As ResultadoConsultaType

    Public Property IDFactura() As IDFacturaRecibidaNombreBCType
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaRecibidaNombreBCType)
            Me.iDFacturaField = value
        End Set
    End Property

    Public Property IndicadorPaginacion() As IndicadorPaginacionType
        Get
            Return Me.indicadorPaginacionField
        End Get
        Set(ByVal value As IndicadorPaginacionType)
            Me.indicadorPaginacionField = value
        End Set
    End Property

    Public Property ResultadoConsulta() As ResultadoConsultaType
        Get
            Return Me.resultadoConsultaField
        End Get
        Set(ByVal value As ResultadoConsultaType)
            Me.resultadoConsultaField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
Partial Public Class RespuestaConsultaPagosType
    Inherits RespuestaConsultaFacturaPagosType

    Private registroRespuestaConsultaPagosField() As RegistroRespuestaConsultaPagosType

    Private clavePaginacionField As Double

    Private clavePaginacionFieldSpecified As Boolean

    <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaPagos")> _
    Public Property RegistroRespuestaConsultaPagos() As RegistroRespuestaConsultaPagosType()
        Get
            Return Me.registroRespuestaConsultaPagosField
        End Get
        Set(ByVal value As RegistroRespuestaConsultaPagosType())
            Me.registroRespuestaConsultaPagosField = value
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

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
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
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType))> _
Partial Public Class RespuestaConsultaInmueblesType
    Inherits ConsultaInformacion

    Private iDFacturaField As IDFacturaExpedidaBCType

    Private resultadoConsultaField As ResultadoConsultaType

    Public Property IDFactura() As IDFacturaExpedidaBCType
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaExpedidaBCType)
            Me.iDFacturaField = value
        End Set
    End Property

    Public Property ResultadoConsulta() As ResultadoConsultaType
        Get
            Return Me.resultadoConsultaField
        End Get
        Set(ByVal value As ResultadoConsultaType)
            Me.resultadoConsultaField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
Partial Public Class RespuestaConsultaInmueblesAdicionalesType
    Inherits RespuestaConsultaInmueblesType

    Private registroRespuestaConsultaInmueblesAdicionalesField() As RegistroRespuestaConsultaInmueblesAdicionalesType

    <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaInmueblesAdicionales")> _
    Public Property RegistroRespuestaConsultaInmueblesAdicionales() As RegistroRespuestaConsultaInmueblesAdicionalesType()
        Get
            Return Me.registroRespuestaConsultaInmueblesAdicionalesField
        End Get
        Set(ByVal value As RegistroRespuestaConsultaInmueblesAdicionalesType())
            Me.registroRespuestaConsultaInmueblesAdicionalesField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType))> _
Partial Public Class RespuestaConsultaFacturaCobrosType
    Inherits ConsultaInformacion

    Private iDFacturaField As IDFacturaExpedidaBCType

    Private indicadorPaginacionField As IndicadorPaginacionType

    Private resultadoConsultaField As ResultadoConsultaType

    Public Property IDFactura() As IDFacturaExpedidaBCType
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaExpedidaBCType)
            Me.iDFacturaField = value
        End Set
    End Property

    Public Property IndicadorPaginacion() As IndicadorPaginacionType
        Get
            Return Me.indicadorPaginacionField
        End Get
        Set(ByVal value As IndicadorPaginacionType)
            Me.indicadorPaginacionField = value
        End Set
    End Property

    Public Property ResultadoConsulta() As ResultadoConsultaType
        Get
            Return Me.resultadoConsultaField
        End Get
        Set(ByVal value As ResultadoConsultaType)
            Me.resultadoConsultaField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
Partial Public Class RespuestaConsultaCobrosType
    Inherits RespuestaConsultaFacturaCobrosType

    Private registroRespuestaConsultaCobrosField() As RegistroRespuestaConsultaCobrosType

    Private clavePaginacionField As Double

    Private clavePaginacionFieldSpecified As Boolean

    <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaCobros")> _
    Public Property RegistroRespuestaConsultaCobros() As RegistroRespuestaConsultaCobrosType()
        Get
            Return Me.registroRespuestaConsultaCobrosField
        End Get
        Set(ByVal value As RegistroRespuestaConsultaCobrosType())
            Me.registroRespuestaConsultaCobrosField = value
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

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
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
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType)), _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType))> _
Partial Public Class RespuestaConsultaLRFacturasType
    Inherits ConsultaInformacion

    Private periodoLiquidacionField As RespuestaConsultaLRFacturasTypePeriodoLiquidacion

    Private indicadorPaginacionField As IndicadorPaginacionType

    Private resultadoConsultaField As ResultadoConsultaType

    Public Property PeriodoLiquidacion() As RespuestaConsultaLRFacturasTypePeriodoLiquidacion
        Get
            Return Me.periodoLiquidacionField
        End Get
        Set(ByVal value As RespuestaConsultaLRFacturasTypePeriodoLiquidacion)
            Me.periodoLiquidacionField = value
        End Set
    End Property

    Public Property IndicadorPaginacion() As IndicadorPaginacionType
        Get
            Return Me.indicadorPaginacionField
        End Get
        Set(ByVal value As IndicadorPaginacionType)
            Me.indicadorPaginacionField = value
        End Set
    End Property

    Public Property ResultadoConsulta() As ResultadoConsultaType
        Get
            Return Me.resultadoConsultaField
        End Get
        Set(ByVal value As ResultadoConsultaType)
            Me.resultadoConsultaField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
Partial Public Class RespuestaConsultaLRFacturasTypePeriodoLiquidacion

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

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
Partial Public Class RespuestaConsultaLROperacionesSegurosType
    Inherits RespuestaConsultaLRFacturasType

    Private registroRespuestaConsultaLROperacionesSegurosField() As RegistroRespuestaConsultaOperacionesSegurosType

    <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLROperacionesSeguros")> _
    Public Property RegistroRespuestaConsultaLROperacionesSeguros() As RegistroRespuestaConsultaOperacionesSegurosType()
        Get
            Return Me.registroRespuestaConsultaLROperacionesSegurosField
        End Get
        Set(ByVal value As RegistroRespuestaConsultaOperacionesSegurosType())
            Me.registroRespuestaConsultaLROperacionesSegurosField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
Partial Public Class RespuestaConsultaLRAgenciasViajesType
    Inherits RespuestaConsultaLRFacturasType

    Private registroRespuestaConsultaLRAgenciasViajesField() As RegistroRespuestaConsultaAgenciasViajesType

    <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRAgenciasViajes")> _
    Public Property RegistroRespuestaConsultaLRAgenciasViajes() As RegistroRespuestaConsultaAgenciasViajesType()
        Get
            Return Me.registroRespuestaConsultaLRAgenciasViajesField
        End Get
        Set(ByVal value As RegistroRespuestaConsultaAgenciasViajesType())
            Me.registroRespuestaConsultaLRAgenciasViajesField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
Partial Public Class RespuestaConsultaLRCobrosMetalicoType
    Inherits RespuestaConsultaLRFacturasType

    Private registroRespuestaConsultaLRCobrosMetalicoField() As RegistroRespuestaConsultaCobrosMetalicoType

    <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRCobrosMetalico")> _
    Public Property RegistroRespuestaConsultaLRCobrosMetalico() As RegistroRespuestaConsultaCobrosMetalicoType()
        Get
            Return Me.registroRespuestaConsultaLRCobrosMetalicoField
        End Get
        Set(ByVal value As RegistroRespuestaConsultaCobrosMetalicoType())
            Me.registroRespuestaConsultaLRCobrosMetalicoField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
Partial Public Class RespuestaConsultaLRDetOperIntracomunitariasType
    Inherits RespuestaConsultaLRFacturasType

    Private registroRespuestaConsultaLRDetOperIntracomunitariasField() As RegistroRespuestaConsultaDetOperIntracomunitariasType

    <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRDetOperIntracomunitarias")> _
    Public Property RegistroRespuestaConsultaLRDetOperIntracomunitarias() As RegistroRespuestaConsultaDetOperIntracomunitariasType()
        Get
            Return Me.registroRespuestaConsultaLRDetOperIntracomunitariasField
        End Get
        Set(ByVal value As RegistroRespuestaConsultaDetOperIntracomunitariasType())
            Me.registroRespuestaConsultaLRDetOperIntracomunitariasField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
Partial Public Class RespuestaConsultaLRBienesInversionType
    Inherits RespuestaConsultaLRFacturasType

    Private registroRespuestaConsultaLRBienesInversionField() As RegistroRespuestaConsultaBienesType

    <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRBienesInversion")> _
    Public Property RegistroRespuestaConsultaLRBienesInversion() As RegistroRespuestaConsultaBienesType()
        Get
            Return Me.registroRespuestaConsultaLRBienesInversionField
        End Get
        Set(ByVal value As RegistroRespuestaConsultaBienesType())
            Me.registroRespuestaConsultaLRBienesInversionField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
Partial Public Class RespuestaConsultaLRFacturasRecibidasType
    Inherits RespuestaConsultaLRFacturasType

    Private registroRespuestaConsultaLRFacturasRecibidasField() As RegistroRespuestaConsultaRecibidasType

    <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFacturasRecibidas")> _
    Public Property RegistroRespuestaConsultaLRFacturasRecibidas() As RegistroRespuestaConsultaRecibidasType()
        Get
            Return Me.registroRespuestaConsultaLRFacturasRecibidasField
        End Get
        Set(ByVal value As RegistroRespuestaConsultaRecibidasType())
            Me.registroRespuestaConsultaLRFacturasRecibidasField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
Partial Public Class RespuestaConsultaLRFacturasEmitidasType
    Inherits RespuestaConsultaLRFacturasType

    Private registroRespuestaConsultaLRFacturasEmitidasField() As RegistroRespuestaConsultaEmitidasType

    <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFacturasEmitidas")> _
    Public Property RegistroRespuestaConsultaLRFacturasEmitidas() As RegistroRespuestaConsultaEmitidasType()
        Get
            Return Me.registroRespuestaConsultaLRFacturasEmitidasField
        End Get
        Set(ByVal value As RegistroRespuestaConsultaEmitidasType())
            Me.registroRespuestaConsultaLRFacturasEmitidasField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
Partial Public Class ConsultaInmueblesAdicionalesType
    Inherits ConsultaInformacion

    Private filtroConsultaInmueblesAdicionalesField As LRFiltroInmueblesAdicionalesType

    Public Property FiltroConsultaInmueblesAdicionales() As LRFiltroInmueblesAdicionalesType
        Get
            Return Me.filtroConsultaInmueblesAdicionalesField
        End Get
        Set(ByVal value As LRFiltroInmueblesAdicionalesType)
            Me.filtroConsultaInmueblesAdicionalesField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
Partial Public Class ConsultaPagosType
    Inherits ConsultaInformacion

    Private filtroConsultaPagosField As LRFiltroPagosType

    Public Property FiltroConsultaPagos() As LRFiltroPagosType
        Get
            Return Me.filtroConsultaPagosField
        End Get
        Set(ByVal value As LRFiltroPagosType)
            Me.filtroConsultaPagosField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
Partial Public Class ConsultaCobrosType
    Inherits ConsultaInformacion

    Private filtroConsultaCobrosField As LRFiltroCobrosType

    Public Property FiltroConsultaCobros() As LRFiltroCobrosType
        Get
            Return Me.filtroConsultaCobrosField
        End Get
        Set(ByVal value As LRFiltroCobrosType)
            Me.filtroConsultaCobrosField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
Partial Public Class LRConsultaLROperacionesSegurosType
    Inherits ConsultaInformacion

    Private filtroConsultaField As LRFiltroOperacionesSegurosType

    Public Property FiltroConsulta() As LRFiltroOperacionesSegurosType
        Get
            Return Me.filtroConsultaField
        End Get
        Set(ByVal value As LRFiltroOperacionesSegurosType)
            Me.filtroConsultaField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
Partial Public Class LRFiltroOperacionesSegurosType
    Inherits RegistroSii

    Private contraparteField As ContraparteConsultaType

    Private claveOperacionField As ClaveOperacionType

    Private claveOperacionFieldSpecified As Boolean

    Private fechaPresentacionField As RangoFechaPresentacionType

    Private operacionModificadaField As FacturaModificadaType

    Private operacionModificadaFieldSpecified As Boolean

    Private clavePaginacionField As LRFiltroOperacionesSegurosTypeClavePaginacion

    Public Property Contraparte() As ContraparteConsultaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As ContraparteConsultaType)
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

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ClaveOperacionSpecified() As Boolean
        Get
            Return Me.claveOperacionFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.claveOperacionFieldSpecified = value
        End Set
    End Property

    Public Property FechaPresentacion() As RangoFechaPresentacionType
        Get
            Return Me.fechaPresentacionField
        End Get
        Set(ByVal value As RangoFechaPresentacionType)
            Me.fechaPresentacionField = value
        End Set
    End Property

    Public Property OperacionModificada() As FacturaModificadaType
        Get
            Return Me.operacionModificadaField
        End Get
        Set(ByVal value As FacturaModificadaType)
            Me.operacionModificadaField = value
        End Set
    End Property

    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property OperacionModificadaSpecified() As Boolean
        Get
            Return Me.operacionModificadaFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.operacionModificadaFieldSpecified = value
        End Set
    End Property

    Public Property ClavePaginacion() As LRFiltroOperacionesSegurosTypeClavePaginacion
        Get
            Return Me.clavePaginacionField
        End Get
        Set(ByVal value As LRFiltroOperacionesSegurosTypeClavePaginacion)
            Me.clavePaginacionField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
Partial Public Class ContraparteConsultaType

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

    <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)), _
     System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))> _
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
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
Partial Public Class RangoFechaPresentacionType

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

End Namespace
