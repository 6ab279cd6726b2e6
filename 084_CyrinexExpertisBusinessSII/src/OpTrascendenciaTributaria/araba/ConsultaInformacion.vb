' Defines XML-serializable data classes that share one base, ConsultaInformacion, which holds a
' CabeceraConsultaSii header. The Consulta... subclasses add a single filter object. The
' Respuesta... subclasses add an identifier or PeriodoLiquidacion, an IndicadorPaginacion, a
' ResultadoConsulta and, one level further down, an array of Registro... records. Every property
' is a plain get/set over a private field with no validation, so any checking happens in calling
' code or against the schema. An XmlSerializer built for ConsultaInformacion can handle the listed
' subclasses through the XmlInclude attributes, marking each with xsi:type. Each optional Double
' ClavePaginacion needs its Specified flag set together with the value.
Namespace OpTrascendenciaTributaria.araba

    ''' <remarks/>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlType([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"), _
     System.ComponentModel.DesignerCategoryAttribute("code")>
    Partial Public Class CabeceraConsultaSii
        ''' <summary>
        ''' Holds the VersionSiiType written as the IDVersionSii element. No default is assigned
        ''' here, so unless the caller sets it, the field keeps the type's default value (Nothing if
        ''' VersionSiiType is a class).
        ''' </summary>
        Private iDVersionSiiField As VersionSiiType

        ''' <summary>
        ''' Holds the Titular element. It is set only through the Titular property, and nothing here
        ''' checks it for Nothing before serialization.
        ''' </summary>
        Private titularField As PersonaFisicaJuridicaUnicaESType

        ''' <remarks/>
        Public Property IDVersionSii() As VersionSiiType
            Get
                ' The getter returns the stored field as is; no value is computed or defaulted on
                ' read.
                Return Me.iDVersionSiiField
            End Get
            Set(ByVal value As VersionSiiType)
                Me.iDVersionSiiField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property Titular() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.titularField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.titularField = value
            End Set
        End Property
    End Class

    ''' <remarks/>
    <System.Xml.Serialization.XmlInclude(GetType(LRConsultaEmitidasType))>
    <System.Xml.Serialization.XmlInclude(GetType(LRConsultaRecibidasType))>
    <System.Xml.Serialization.XmlInclude(GetType(LRConsultaBienesInversionType))>
    <System.Xml.Serialization.XmlInclude(GetType(LRConsultaDetOperIntracomunitariasType))>
    <System.Xml.Serialization.XmlInclude(GetType(LRConsultaCobrosMetalicoType))>
    <System.Xml.Serialization.XmlInclude(GetType(LRConsultaAgenciasViajesType))>
    <System.Xml.Serialization.XmlInclude(GetType(LRConsultaLROperacionesSegurosType))>
    <System.Xml.Serialization.XmlInclude(GetType(ConsultaInmueblesAdicionalesType))>
    <System.Xml.Serialization.XmlInclude(GetType(ConsultaPagosType))>
    <System.Xml.Serialization.XmlInclude(GetType(ConsultaCobrosType))>
    <System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFacturasEmitidasType))>
    <System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFacturasRecibidasType))>
    <System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRBienesInversionType))>
    <System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRDetOperIntracomunitariasType))>
    <System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRCobrosMetalicoType))>
    <System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRAgenciasViajesType))>
    <System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLROperacionesSegurosType))>
    <System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFacturasType))>
    <System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaCobrosType))>
    <System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaFacturaCobrosType))>
    <System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaInmueblesAdicionalesType))>
    <System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaInmueblesType))>
    <System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaPagosType))>
    <System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaFacturaPagosType))>
    <System.SerializableAttribute()>
    <System.Diagnostics.DebuggerStepThroughAttribute()>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>
    <System.ComponentModel.DesignerCategoryAttribute("code")>
    Partial Public Class ConsultaInformacion

        ''' <summary>
        ''' Every request and response class below inherits this header field. XmlSerializer writes
        ''' base-class members before derived ones, so Cabecera is the first element of every
        ''' subclass. Leaving it Nothing makes XmlSerializer omit the element rather than fail.
        ''' </summary>
        Private cabeceraField As CabeceraConsultaSii

        ''' <remarks/>
        Public Property Cabecera() As CabeceraConsultaSii
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraConsultaSii)
                ' The setter keeps the caller's reference. With a reference type such as this
                ' class, later changes made through the caller's variable show up in this object
                ' too.
                Me.cabeceraField = value
            End Set
        End Property
    End Class

    ''' <remarks/>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaPagosType)), _
     System.Xml.Serialization.XmlType([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"), _
     System.ComponentModel.DesignerCategoryAttribute("code")>
    Partial Public Class RespuestaConsultaFacturaPagosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' This uses IDFacturaRecibidaNombreBCType, while the Inmuebles and Cobros responses below
        ''' use IDFacturaExpedidaBCType. The fields are declared separately in each sibling class
        ''' and are not shared through ConsultaInformacion. Code that handles several response kinds
        ''' must therefore read IDFactura from the concrete type.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        ''' <summary>
        ''' Declared between IDFactura and ResultadoConsulta. The serializer writes the elements in
        ''' that order after the inherited Cabecera, so moving these declarations changes the
        ''' element order on the wire.
        ''' </summary>
        Private indicadorPaginacionField As IndicadorPaginacionType

        ''' <summary>
        ''' Holds the ResultadoConsultaType for this response. It is stored and returned unchanged,
        ''' and the class applies no interpretation of it.
        ''' </summary>
        Private resultadoConsultaField As ResultadoConsultaType

        ''' <remarks/>
        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set(ByVal value As IndicadorPaginacionType)
                Me.indicadorPaginacionField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set(ByVal value As ResultadoConsultaType)
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class

    ''' <remarks/>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlType([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"), _
     System.ComponentModel.DesignerCategoryAttribute("code")>
    Partial Public Class RespuestaConsultaPagosType
        Inherits RespuestaConsultaFacturaPagosType

        ''' <summary>
        ''' The records are written as repeated sibling RegistroRespuestaConsultaPagos elements with
        ''' no wrapping element, because XmlElementAttribute names each array item. A field that was
        ''' never assigned stays Nothing, so readers should test for Nothing before iterating.
        ''' </summary>
        Private registroRespuestaConsultaPagosField() As RegistroRespuestaConsultaPagosType

        ''' <summary>
        ''' This is a Double and therefore can never be Nothing. It defaults to 0, so the separate
        ''' Specified flag is the only way to tell "absent" from a real value of 0.
        ''' </summary>
        Private clavePaginacionField As Double

        ''' <summary>
        ''' XmlSerializer pairs this flag with ClavePaginacion by the name pattern Member plus
        ''' "Specified". On write, the ClavePaginacion element is emitted only when this is True. On
        ''' read, the serializer sets it True when the element is present.
        ''' </summary>
        Private clavePaginacionFieldSpecified As Boolean

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaPagos")> _
        Public Property RegistroRespuestaConsultaPagos() As RegistroRespuestaConsultaPagosType()
            Get
                ' The getter hands back the same array instance it stores, so a caller that
                ' modifies its elements changes the contents of this object.
                Return Me.registroRespuestaConsultaPagosField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaPagosType())
                ' The array reference is stored without copying. Assigning an array and then
                ' refilling it from the caller's side changes what will be serialized later.
                Me.registroRespuestaConsultaPagosField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property ClavePaginacion() As Double
            Get
                ' The value is returned whether or not ClavePaginacionSpecified is True. When the
                ' flag is False, a read of 0 means "not present", not a key of 0.
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As Double)
                ' Setting this alone does not make the element appear. For example, assigning
                ' 12345 while ClavePaginacionSpecified stays False produces XML with no
                ' ClavePaginacion element.
                Me.clavePaginacionField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClavePaginacionSpecified() As Boolean
            Get
                ' XmlIgnore keeps the flag itself out of the XML. It only controls whether
                ' ClavePaginacion is written and records whether it was read.
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                ' Set this to True together with ClavePaginacion whenever the key must be sent.
                ' Setting it to False drops the element even if a non-zero value is stored.
                Me.clavePaginacionFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <remarks/>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaInmueblesAdicionalesType)), _
     System.Xml.Serialization.XmlType([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"), _
     System.ComponentModel.DesignerCategoryAttribute("code")>
    Partial Public Class RespuestaConsultaInmueblesType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' RespuestaConsultaInmueblesType has no IndicadorPaginacion and no ClavePaginacion of its
        ''' own. After Cabecera, only IDFactura and ResultadoConsulta are written, in that order.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType

        ''' <summary>
        ''' This field belongs to this class alone. The ResultadoConsulta of
        ''' RespuestaConsultaFacturaPagosType and of the other siblings are separate fields, even
        ''' though their names and types match.
        ''' </summary>
        Private resultadoConsultaField As ResultadoConsultaType

        ''' <remarks/>
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set(ByVal value As ResultadoConsultaType)
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class

    ''' <remarks/>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlType([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"), _
     System.ComponentModel.DesignerCategoryAttribute("code")>
    Partial Public Class RespuestaConsultaInmueblesAdicionalesType
        Inherits RespuestaConsultaInmueblesType

        ''' <summary>
        ''' The elements are written after the inherited IDFactura and ResultadoConsulta, as
        ''' repeated RegistroRespuestaConsultaInmueblesAdicionales siblings. This subclass adds no
        ''' paging key, unlike RespuestaConsultaPagosType.
        ''' </summary>
        Private registroRespuestaConsultaInmueblesAdicionalesField() As RegistroRespuestaConsultaInmueblesAdicionalesType

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaInmueblesAdicionales")> _
        Public Property RegistroRespuestaConsultaInmueblesAdicionales() As RegistroRespuestaConsultaInmueblesAdicionalesType()
            Get
                Return Me.registroRespuestaConsultaInmueblesAdicionalesField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaInmueblesAdicionalesType())
                ' The array reference is stored as given, and the caller and this object share the
                ' same array afterwards.
                Me.registroRespuestaConsultaInmueblesAdicionalesField = value
            End Set
        End Property
    End Class

    ''' <remarks/>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaCobrosType)), _
     System.Xml.Serialization.XmlType([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"), _
     System.ComponentModel.DesignerCategoryAttribute("code")>
    Partial Public Class RespuestaConsultaFacturaCobrosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' The layout matches RespuestaConsultaFacturaPagosType, but IDFactura here is
        ''' IDFacturaExpedidaBCType. The two types cannot substitute for each other even though
        ''' their property names agree.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType

        ''' <summary>
        ''' Declared second, so it follows IDFactura and precedes ResultadoConsulta in the
        ''' serialized element order.
        ''' </summary>
        Private indicadorPaginacionField As IndicadorPaginacionType

        Private resultadoConsultaField As ResultadoConsultaType

        ''' <remarks/>
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set(ByVal value As IndicadorPaginacionType)
                Me.indicadorPaginacionField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set(ByVal value As ResultadoConsultaType)
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class

    ''' <remarks/>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlType([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"), _
     System.ComponentModel.DesignerCategoryAttribute("code")>
    Partial Public Class RespuestaConsultaCobrosType
        Inherits RespuestaConsultaFacturaCobrosType

        ''' <summary>
        ''' The records are written as repeated RegistroRespuestaConsultaCobros elements after every
        ''' inherited element. An empty or Nothing array produces no record elements at all.
        ''' </summary>
        Private registroRespuestaConsultaCobrosField() As RegistroRespuestaConsultaCobrosType

        ''' <summary>
        ''' This uses the same Double plus Specified pattern as LRFiltroCobrosType.ClavePaginacion
        ''' further down. A value read from this response can therefore be assigned to that filter
        ''' without conversion, provided its Specified flag is set as well.
        ''' </summary>
        Private clavePaginacionField As Double

        ''' <summary>
        ''' The serializer sets this to True only when the ClavePaginacion element was present in
        ''' the XML it read. A newly constructed object starts with False.
        ''' </summary>
        Private clavePaginacionFieldSpecified As Boolean

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaCobros")> _
        Public Property RegistroRespuestaConsultaCobros() As RegistroRespuestaConsultaCobrosType()
            Get
                Return Me.registroRespuestaConsultaCobrosField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaCobrosType())
                Me.registroRespuestaConsultaCobrosField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As Double)
                Me.clavePaginacionField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClavePaginacionSpecified() As Boolean
            Get
                ' A False result after deserialization means the XML carried no ClavePaginacion,
                ' and ClavePaginacion then still holds the Double default of 0.
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                ' Clearing this before serializing omits the key while keeping the stored Double
                ' intact.
                Me.clavePaginacionFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <remarks/>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFacturasEmitidasType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFacturasRecibidasType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRBienesInversionType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRCobrosMetalicoType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRAgenciasViajesType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLROperacionesSegurosType)), _
     System.Xml.Serialization.XmlType([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"), _
     System.ComponentModel.DesignerCategoryAttribute("code")>
    Partial Public Class RespuestaConsultaLRFacturasType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Seven subclasses share this period field, and each of them is listed in the XmlInclude
        ''' attributes above. A serializer created for this class can read and write any of them,
        ''' telling them apart by xsi:type.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaConsultaLRFacturasTypePeriodoLiquidacion

        ''' <summary>
        ''' Declared after PeriodoLiquidacion, so the serialized order after Cabecera is
        ''' PeriodoLiquidacion, IndicadorPaginacion, ResultadoConsulta, then the subclass's record
        ''' array.
        ''' </summary>
        Private indicadorPaginacionField As IndicadorPaginacionType

        ''' <summary>
        ''' The field is separate from the ResultadoConsulta fields of the non-LR response classes,
        ''' although the type is the same.
        ''' </summary>
        Private resultadoConsultaField As ResultadoConsultaType

        ''' <remarks/>
        Public Property PeriodoLiquidacion() As RespuestaConsultaLRFacturasTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaConsultaLRFacturasTypePeriodoLiquidacion)
                Me.periodoLiquidacionField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set(ByVal value As IndicadorPaginacionType)
                Me.indicadorPaginacionField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set(ByVal value As ResultadoConsultaType)
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class

    ''' <remarks/>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"), _
     System.ComponentModel.DesignerCategoryAttribute("code")>
    Partial Public Class RespuestaConsultaLRFacturasTypePeriodoLiquidacion

        ''' <summary>
        ''' Ejercicio is a String, so it is written exactly as assigned. No numeric parsing, range
        ''' check or padding happens here; for example, a value of " 2024" with a leading space
        ''' would be sent with the space.
        ''' </summary>
        Private ejercicioField As String

        ''' <summary>
        ''' Periodo is written after Ejercicio, following declaration order inside this anonymous
        ''' type.
        ''' </summary>
        Private periodoField As TipoPeriodoType

        ''' <remarks/>
        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set(ByVal value As String)
                Me.ejercicioField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                Me.periodoField = value
            End Set
        End Property
    End Class

    ''' <remarks/>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlType([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"), _
     System.ComponentModel.DesignerCategoryAttribute("code")>
    Partial Public Class RespuestaConsultaLROperacionesSegurosType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' The XML element name comes from the XmlElementAttribute and not from the property or
        ''' item type name. Renaming the property leaves the wire format unchanged only while that
        ''' attribute text stays as it is.
        ''' </summary>
        Private registroRespuestaConsultaLROperacionesSegurosField() As RegistroRespuestaConsultaOperacionesSegurosType

        ''' <remarks/>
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

    ''' <remarks/>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlType([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"), _
     System.ComponentModel.DesignerCategoryAttribute("code")>
    Partial Public Class RespuestaConsultaLRAgenciasViajesType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' This adds one array after the inherited PeriodoLiquidacion, IndicadorPaginacion and
        ''' ResultadoConsulta, written as repeated RegistroRespuestaConsultaLRAgenciasViajes
        ''' elements.
        ''' </summary>
        Private registroRespuestaConsultaLRAgenciasViajesField() As RegistroRespuestaConsultaAgenciasViajesType

        ''' <remarks/>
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

    ''' <remarks/>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlType([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"), _
     System.ComponentModel.DesignerCategoryAttribute("code")>
    Partial Public Class RespuestaConsultaLRCobrosMetalicoType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' The item type RegistroRespuestaConsultaCobrosMetalicoType differs in name from the
        ''' element name RegistroRespuestaConsultaLRCobrosMetalico. The serializer uses the
        ''' attribute's name for each element.
        ''' </summary>
        Private registroRespuestaConsultaLRCobrosMetalicoField() As RegistroRespuestaConsultaCobrosMetalicoType

        ''' <remarks/>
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

    ''' <remarks/>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlType([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"), _
     System.ComponentModel.DesignerCategoryAttribute("code")>
    Partial Public Class RespuestaConsultaLRDetOperIntracomunitariasType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' This is one of the seven RespuestaConsultaLRFacturasType subclasses. It adds only this
        ''' array, and every other element is inherited, including Cabecera from
        ''' ConsultaInformacion.
        ''' </summary>
        Private registroRespuestaConsultaLRDetOperIntracomunitariasField() As RegistroRespuestaConsultaDetOperIntracomunitariasType

        ''' <remarks/>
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

    ''' <remarks/>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlType([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"), _
     System.ComponentModel.DesignerCategoryAttribute("code")>
    Partial Public Class RespuestaConsultaLRBienesInversionType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' The items are RegistroRespuestaConsultaBienesType, while the element name is
        ''' RegistroRespuestaConsultaLRBienesInversion. Code that builds these arrays must use the
        ''' item type declared here.
        ''' </summary>
        Private registroRespuestaConsultaLRBienesInversionField() As RegistroRespuestaConsultaBienesType

        ''' <remarks/>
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

    ''' <remarks/>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlType([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"), _
     System.ComponentModel.DesignerCategoryAttribute("code")>
    Partial Public Class RespuestaConsultaLRFacturasRecibidasType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' The array reference is kept as assigned. When the array is Nothing or empty, the
        ''' serialized response has no record elements after ResultadoConsulta.
        ''' </summary>
        Private registroRespuestaConsultaLRFacturasRecibidasField() As RegistroRespuestaConsultaRecibidasType

        ''' <remarks/>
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

    ''' <remarks/>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlType([Namespace]:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"), _
     System.ComponentModel.DesignerCategoryAttribute("code")>
    Partial Public Class RespuestaConsultaLRFacturasEmitidasType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' This adds the repeated RegistroRespuestaConsultaLRFacturasEmitidas elements. Reading
        ''' them back yields an array of RegistroRespuestaConsultaEmitidasType in document order.
        ''' </summary>
        Private registroRespuestaConsultaLRFacturasEmitidasField() As RegistroRespuestaConsultaEmitidasType

        ''' <remarks/>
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

    ''' <remarks/>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlType([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd"), _
     System.ComponentModel.DesignerCategoryAttribute("code")>
    Partial Public Class LRFiltroCobrosType

        ''' <summary>
        ''' This filter class does not inherit ConsultaInformacion and has no Cabecera. It is
        ''' carried as the FiltroConsultaCobros member of ConsultaCobrosType.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType

        ''' <summary>
        ''' With ClavePaginacionSpecified left False, the filter is serialized with IDFactura only.
        ''' The stored Double is then ignored, whatever value it holds.
        ''' </summary>
        Private clavePaginacionField As Double

        ''' <summary>
        ''' This flag works the same way as in the response classes: True writes ClavePaginacion,
        ''' and False leaves the element out.
        ''' </summary>
        Private clavePaginacionFieldSpecified As Boolean

        ''' <remarks/>
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As Double)
                Me.clavePaginacionField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClavePaginacionSpecified() As Boolean
            Get
                ' Because of XmlIgnore, this value travels only in memory. Nothing about it
                ' appears in the XML except the presence or absence of ClavePaginacion.
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.clavePaginacionFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <remarks/>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlType(AnonymousType:=True, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"), _
     System.ComponentModel.DesignerCategoryAttribute("code")>
    Partial Public Class IDFacturaRecibidaNombreBCTypeIDEmisorFactura

        ''' <summary>
        ''' NombreRazon is stored as given. Nothing here trims it, limits its length or checks it
        ''' for Nothing.
        ''' </summary>
        Private nombreRazonField As String

        ''' <summary>
        ''' Declared as Object so that it can hold either of the two element choices below. The
        ''' runtime type of the assigned value decides which element the serializer writes.
        ''' </summary>
        Private itemField As Object

        ''' <remarks/>
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)), _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))> _
        Public Property Item() As Object
            Get
                ' After deserialization, this holds an IDOtroType when the XML had IDOtro and a
                ' String when it had NIF. Callers must test the runtime type before casting.
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                ' Only IDOtroType or String values map to an element. Assigning any other type
                ' makes XmlSerializer fail when writing, and Nothing writes neither element.
                Me.itemField = value
            End Set
        End Property
    End Class

    ''' <remarks/>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlType([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd"), _
     System.ComponentModel.DesignerCategoryAttribute("code")>
    Partial Public Class ConsultaInmueblesAdicionalesType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' ConsultaInmueblesAdicionalesType is one of the ConsultaInformacion subclasses listed in
        ''' its XmlInclude attributes. After Cabecera it writes only this filter object.
        ''' </summary>
        Private filtroConsultaInmueblesAdicionalesField As LRFiltroInmueblesAdicionalesType

        ''' <remarks/>
        Public Property FiltroConsultaInmueblesAdicionales() As LRFiltroInmueblesAdicionalesType
            Get
                Return Me.filtroConsultaInmueblesAdicionalesField
            End Get
            Set(ByVal value As LRFiltroInmueblesAdicionalesType)
                Me.filtroConsultaInmueblesAdicionalesField = value
            End Set
        End Property
    End Class

    ''' <remarks/>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlType([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd"), _
     System.ComponentModel.DesignerCategoryAttribute("code")>
    Partial Public Class ConsultaPagosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' The filter object is stored by reference. Changing the filter after assignment changes
        ''' what this object will serialize.
        ''' </summary>
        Private filtroConsultaPagosField As LRFiltroPagosType

        ''' <remarks/>
        Public Property FiltroConsultaPagos() As LRFiltroPagosType
            Get
                Return Me.filtroConsultaPagosField
            End Get
            Set(ByVal value As LRFiltroPagosType)
                Me.filtroConsultaPagosField = value
            End Set
        End Property
    End Class

    ''' <remarks/>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlType([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd"), _
     System.ComponentModel.DesignerCategoryAttribute("code")>
    Partial Public Class ConsultaCobrosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' The value is an LRFiltroCobrosType, so IDFactura and the optional ClavePaginacion are
        ''' nested inside the FiltroConsultaCobros element, not placed directly under this type.
        ''' </summary>
        Private filtroConsultaCobrosField As LRFiltroCobrosType

        ''' <remarks/>
        Public Property FiltroConsultaCobros() As LRFiltroCobrosType
            Get
                Return Me.filtroConsultaCobrosField
            End Get
            Set(ByVal value As LRFiltroCobrosType)
                Me.filtroConsultaCobrosField = value
            End Set
        End Property
    End Class

    ''' <remarks/>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlType([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd"), _
     System.ComponentModel.DesignerCategoryAttribute("code")>
    Partial Public Class LRConsultaLROperacionesSegurosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Unlike the other three filter-bearing classes, whose properties are named FiltroConsulta
        ''' plus a suffix, this one names its property FiltroConsulta. The element it produces is
        ''' therefore FiltroConsulta.
        ''' </summary>
        Private filtroConsultaField As LRFiltroOperacionesSegurosType

        ''' <remarks/>
        Public Property FiltroConsulta() As LRFiltroOperacionesSegurosType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(ByVal value As LRFiltroOperacionesSegurosType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

End Namespace
