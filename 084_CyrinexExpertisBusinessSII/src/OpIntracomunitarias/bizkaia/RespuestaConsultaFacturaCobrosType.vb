' Response shapes for a cobros query under the RespuestaConsultaLR.xsd namespace.
' RespuestaConsultaFacturaCobrosType extends ConsultaInformacion with IDFactura,
' IndicadorPaginacion and ResultadoConsulta. RespuestaConsultaCobrosType adds the repeated result
' records and a numeric ClavePaginacion. The XmlInclude on the base lets a member declared as the
' base hold a RespuestaConsultaCobrosType, which the serializer marks with xsi:type.
Imports Cyrinex.Expertis.Business.SII.OpIntracomunitarias.bizkaia

Namespace OpIntracomunitarias.bizkaia
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType))> _
    Public Class RespuestaConsultaFacturaCobrosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' The serializer writes base members first, then IDFactura, IndicadorPaginacion and
        ''' ResultadoConsulta, then the subclass's records. Each of these three is omitted when
        ''' Nothing.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType

        Private indicadorPaginacionField As IndicadorPaginacionType

        Private resultadoConsultaField As ResultadoConsultaType

        '''<remarks/>
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set(ByVal value As IndicadorPaginacionType)
                Me.indicadorPaginacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set(ByVal value As ResultadoConsultaType)
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaConsultaCobrosType
        Inherits RespuestaConsultaFacturaCobrosType

        ''' <summary>
        ''' The XmlElement attribute makes each record a sibling RegistroRespuestaConsultaCobros
        ''' element with no wrapping list element, so three entries produce three such elements. The
        ''' setter keeps the caller's array itself, so later changes to its entries appear in the
        ''' next serialization.
        ''' </summary>
        Private registroRespuestaConsultaCobrosField() As RegistroRespuestaConsultaCobrosType

        ''' <summary>
        ''' A Double defaults to 0, so the value alone cannot show whether the XML carried the
        ''' element; ClavePaginacionSpecified records that. With ClavePaginacion = 0 and the flag
        ''' False, nothing is written. With the flag True, the element is written with value 0.
        ''' </summary>
        Private clavePaginacionField As Double

        ''' <summary>
        ''' This flag is XmlIgnore'd, so it never appears in the XML itself. Reading sets it True
        ''' only when a ClavePaginacion element was present.
        ''' </summary>
        Private clavePaginacionFieldSpecified As Boolean

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaCobros")> _
        Public Property RegistroRespuestaConsultaCobros() As RegistroRespuestaConsultaCobrosType()
            Get
                Return Me.registroRespuestaConsultaCobrosField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaCobrosType())
                Me.registroRespuestaConsultaCobrosField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As Double)
                Me.clavePaginacionField = value
            End Set
        End Property

        '''<remarks/>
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
End Namespace
