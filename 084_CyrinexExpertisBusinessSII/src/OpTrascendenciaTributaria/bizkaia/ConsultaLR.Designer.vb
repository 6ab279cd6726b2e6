Option Compare Text

Namespace OpTrascendenciaTributaria.bizkaia

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class IDFacturaRecibidaNombreBCType
        
        Private iDEmisorFacturaField As IDFacturaRecibidaNombreBCTypeIDEmisorFactura
        
        Private numSerieFacturaEmisorField As String
        
        Private fechaExpedicionFacturaEmisorField As String
        
        '''<remarks/>
        Public Property IDEmisorFactura() As IDFacturaRecibidaNombreBCTypeIDEmisorFactura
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
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class IDFacturaRecibidaNombreBCTypeIDEmisorFactura
        
        Private nombreRazonField As String
        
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
        <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)), _
         System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))> _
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
    Public Class LRFiltroCobrosType
        
        Private iDFacturaField As IDFacturaExpedidaBCType
        
        Private clavePaginacionField As Double
        
        Private clavePaginacionFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
        
        '''<remarks/>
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

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class CabeceraConsultaSii
        
        Private iDVersionSiiField As VersionSiiType
        
        Private titularField As PersonaFisicaJuridicaUnicaESType
        
        '''<remarks/>
        Public Property IDVersionSii() As VersionSiiType
            Get
                Return Me.iDVersionSiiField
            End Get
            Set
                Me.iDVersionSiiField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Titular() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.titularField
            End Get
            Set
                Me.titularField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaPagosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaCobrosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaDetOperIntracomunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaLROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInmueblesAdicionalesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaCobrosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaPagosType))>  _
    Public Class ConsultaInformacion
        
        Private cabeceraField As CabeceraConsultaSii
        
        '''<remarks/>
        Public Property Cabecera() As CabeceraConsultaSii
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType))>  _
    Public Class RespuestaConsultaFacturaPagosType
        Inherits ConsultaInformacion
        
        Private iDFacturaField As IDFacturaRecibidaNombreBCType
        
        Private indicadorPaginacionField As IndicadorPaginacionType
        
        Private resultadoConsultaField As ResultadoConsultaType
        
        '''<remarks/>
        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set
                Me.indicadorPaginacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaPagosType
        Inherits RespuestaConsultaFacturaPagosType
        
        Private registroRespuestaConsultaPagosField() As RegistroRespuestaConsultaPagosType
        
        Private clavePaginacionField As Double
        
        Private clavePaginacionFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaPagos")>  _
        Public Property RegistroRespuestaConsultaPagos() As RegistroRespuestaConsultaPagosType()
            Get
                Return Me.registroRespuestaConsultaPagosField
            End Get
            Set
                Me.registroRespuestaConsultaPagosField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
        
        '''<remarks/>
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

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType))>  _
    Public Class RespuestaConsultaInmueblesType
        Inherits ConsultaInformacion
        
        Private iDFacturaField As IDFacturaExpedidaBCType
        
        Private resultadoConsultaField As ResultadoConsultaType
        
        '''<remarks/>
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaInmueblesAdicionalesType
        Inherits RespuestaConsultaInmueblesType
        
        Private registroRespuestaConsultaInmueblesAdicionalesField() As RegistroRespuestaConsultaInmueblesAdicionalesType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaInmueblesAdicionales")>  _
        Public Property RegistroRespuestaConsultaInmueblesAdicionales() As RegistroRespuestaConsultaInmueblesAdicionalesType()
            Get
                Return Me.registroRespuestaConsultaInmueblesAdicionalesField
            End Get
            Set
                Me.registroRespuestaConsultaInmueblesAdicionalesField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType))>  _
    Public Class RespuestaConsultaFacturaCobrosType
        Inherits ConsultaInformacion
        
        Private iDFacturaField As IDFacturaExpedidaBCType
        
        Private indicadorPaginacionField As IndicadorPaginacionType
        
        Private resultadoConsultaField As ResultadoConsultaType
        
        '''<remarks/>
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set
                Me.indicadorPaginacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaCobrosType
        Inherits RespuestaConsultaFacturaCobrosType
        
        Private registroRespuestaConsultaCobrosField() As RegistroRespuestaConsultaCobrosType
        
        Private clavePaginacionField As Double
        
        Private clavePaginacionFieldSpecified As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaCobros")>  _
        Public Property RegistroRespuestaConsultaCobros() As RegistroRespuestaConsultaCobrosType()
            Get
                Return Me.registroRespuestaConsultaCobrosField
            End Get
            Set
                Me.registroRespuestaConsultaCobrosField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
        
        '''<remarks/>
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

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType))>  _
    Public Class RespuestaConsultaLRFacturasType
        Inherits ConsultaInformacion
        
        Private periodoLiquidacionField As RespuestaConsultaLRFacturasTypePeriodoLiquidacion
        
        Private indicadorPaginacionField As IndicadorPaginacionType
        
        Private resultadoConsultaField As ResultadoConsultaType
        
        '''<remarks/>
        Public Property PeriodoLiquidacion() As RespuestaConsultaLRFacturasTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set
                Me.periodoLiquidacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set
                Me.indicadorPaginacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRFacturasTypePeriodoLiquidacion
        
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

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLROperacionesSegurosType
        Inherits RespuestaConsultaLRFacturasType
        
        Private registroRespuestaConsultaLROperacionesSegurosField() As RegistroRespuestaConsultaOperacionesSegurosType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLROperacionesSeguros")>  _
        Public Property RegistroRespuestaConsultaLROperacionesSeguros() As RegistroRespuestaConsultaOperacionesSegurosType()
            Get
                Return Me.registroRespuestaConsultaLROperacionesSegurosField
            End Get
            Set
                Me.registroRespuestaConsultaLROperacionesSegurosField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRAgenciasViajesType
        Inherits RespuestaConsultaLRFacturasType
        
        Private registroRespuestaConsultaLRAgenciasViajesField() As RegistroRespuestaConsultaAgenciasViajesType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRAgenciasViajes")>  _
        Public Property RegistroRespuestaConsultaLRAgenciasViajes() As RegistroRespuestaConsultaAgenciasViajesType()
            Get
                Return Me.registroRespuestaConsultaLRAgenciasViajesField
            End Get
            Set
                Me.registroRespuestaConsultaLRAgenciasViajesField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRCobrosMetalicoType
        Inherits RespuestaConsultaLRFacturasType
        
        Private registroRespuestaConsultaLRCobrosMetalicoField() As RegistroRespuestaConsultaCobrosMetalicoType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRCobrosMetalico")>  _
        Public Property RegistroRespuestaConsultaLRCobrosMetalico() As RegistroRespuestaConsultaCobrosMetalicoType()
            Get
                Return Me.registroRespuestaConsultaLRCobrosMetalicoField
            End Get
            Set
                Me.registroRespuestaConsultaLRCobrosMetalicoField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRDetOperIntracomunitariasType
        Inherits RespuestaConsultaLRFacturasType
        
        Private registroRespuestaConsultaLRDetOperIntracomunitariasField() As RegistroRespuestaConsultaDetOperIntracomunitariasType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRDetOperIntracomunitarias")>  _
        Public Property RegistroRespuestaConsultaLRDetOperIntracomunitarias() As RegistroRespuestaConsultaDetOperIntracomunitariasType()
            Get
                Return Me.registroRespuestaConsultaLRDetOperIntracomunitariasField
            End Get
            Set
                Me.registroRespuestaConsultaLRDetOperIntracomunitariasField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRBienesInversionType
        Inherits RespuestaConsultaLRFacturasType
        
        Private registroRespuestaConsultaLRBienesInversionField() As RegistroRespuestaConsultaBienesType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRBienesInversion")>  _
        Public Property RegistroRespuestaConsultaLRBienesInversion() As RegistroRespuestaConsultaBienesType()
            Get
                Return Me.registroRespuestaConsultaLRBienesInversionField
            End Get
            Set
                Me.registroRespuestaConsultaLRBienesInversionField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRFacturasRecibidasType
        Inherits RespuestaConsultaLRFacturasType
        
        Private registroRespuestaConsultaLRFacturasRecibidasField() As RegistroRespuestaConsultaRecibidasType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFacturasRecibidas")>  _
        Public Property RegistroRespuestaConsultaLRFacturasRecibidas() As RegistroRespuestaConsultaRecibidasType()
            Get
                Return Me.registroRespuestaConsultaLRFacturasRecibidasField
            End Get
            Set
                Me.registroRespuestaConsultaLRFacturasRecibidasField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRFacturasEmitidasType
        Inherits RespuestaConsultaLRFacturasType
        
        Private registroRespuestaConsultaLRFacturasEmitidasField() As RegistroRespuestaConsultaEmitidasType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFacturasEmitidas")>  _
        Public Property RegistroRespuestaConsultaLRFacturasEmitidas() As RegistroRespuestaConsultaEmitidasType()
            Get
                Return Me.registroRespuestaConsultaLRFacturasEmitidasField
            End Get
            Set
                Me.registroRespuestaConsultaLRFacturasEmitidasField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
    Public Class ConsultaInmueblesAdicionalesType
        Inherits ConsultaInformacion
        
        Private filtroConsultaInmueblesAdicionalesField As LRFiltroInmueblesAdicionalesType
        
        '''<remarks/>
        Public Property FiltroConsultaInmueblesAdicionales() As LRFiltroInmueblesAdicionalesType
            Get
                Return Me.filtroConsultaInmueblesAdicionalesField
            End Get
            Set
                Me.filtroConsultaInmueblesAdicionalesField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
    Public Class ConsultaPagosType
        Inherits ConsultaInformacion
        
        Private filtroConsultaPagosField As LRFiltroPagosType
        
        '''<remarks/>
        Public Property FiltroConsultaPagos() As LRFiltroPagosType
            Get
                Return Me.filtroConsultaPagosField
            End Get
            Set
                Me.filtroConsultaPagosField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
    Public Class ConsultaCobrosType
        Inherits ConsultaInformacion
        
        Private filtroConsultaCobrosField As LRFiltroCobrosType
        
        '''<remarks/>
        Public Property FiltroConsultaCobros() As LRFiltroCobrosType
            Get
                Return Me.filtroConsultaCobrosField
            End Get
            Set
                Me.filtroConsultaCobrosField = value
            End Set
        End Property
    End Class

End Namespace
