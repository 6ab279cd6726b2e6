' Maps five query filters of the ConsultaLR schema to classes that XmlSerializer writes to and
' reads from XML: LRFiltroAgenciasViajesType, LRFiltroCobrosMetalicoType,
' LRFiltroOperacionesSegurosType, LRFiltroDetOperIntracomunitariasType and
' LRFiltroBienInversionType, plus three anonymous ClavePaginacion classes. Each filter inherits
' RegistroSii, so the serializer writes the inherited PeriodoLiquidacion before the filter's own
' elements, which follow the order the properties are declared. A filter is built only by setting
' properties; no member holds logic or checks values. An optional element that has a companion
' XxxSpecified flag is written only while that flag is True, and reading XML that contains the
' element sets the flag.
Namespace InmueblesAdicionales.gipuzkoa

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
Public Class LRFiltroAgenciasViajesType
    Inherits RegistroSii

    ''' <summary>
    ''' Typed as ContraparteConsultaType, while the ClavePaginacion child uses
    ''' PersonaFisicaJuridicaType for its own Contraparte; the two are different classes and are set
    ''' independently. When left as Nothing, the element is left out of the XML.
    ''' </summary>
    Private contraparteField As ContraparteConsultaType

    Private fechaPresentacionField As RangoFechaPresentacionType

    Private registroModificadoField As FacturaModificadaType

    ''' <summary>
    ''' Companion flag for registroModificadoField. The serializer writes RegistroModificado only
    ''' while this is True and sets it to True when the element is read, so assigning
    ''' RegistroModificado alone does not put it in the output; set both.
    ''' </summary>
    Private registroModificadoFieldSpecified As Boolean

    ''' <summary>
    ''' Declared last, so the ClavePaginacion element is written after all filter criteria. Nothing
    ''' omits it; a set instance nests its Contraparte inside ClavePaginacion.
    ''' </summary>
    Private clavePaginacionField As LRFiltroAgenciasViajesTypeClavePaginacion

    '''<remarks/>
    Public Property Contraparte() As ContraparteConsultaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As ContraparteConsultaType)
            Me.contraparteField = value
        End Set
    End Property

    '''<remarks/>
    Public Property FechaPresentacion() As RangoFechaPresentacionType
        Get
            Return Me.fechaPresentacionField
        End Get
        Set(ByVal value As RangoFechaPresentacionType)
            Me.fechaPresentacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property RegistroModificado() As FacturaModificadaType
        Get
            Return Me.registroModificadoField
        End Get
        Set(ByVal value As FacturaModificadaType)
            Me.registroModificadoField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property RegistroModificadoSpecified() As Boolean
        Get
            Return Me.registroModificadoFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            ' The XmlIgnore attribute on this property keeps the flag itself out of the XML; its
            ' only effect is to decide whether RegistroModificado is emitted.
            Me.registroModificadoFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property ClavePaginacion() As LRFiltroAgenciasViajesTypeClavePaginacion
        Get
            Return Me.clavePaginacionField
        End Get
        Set(ByVal value As LRFiltroAgenciasViajesTypeClavePaginacion)
            Me.clavePaginacionField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
Public Class LRFiltroAgenciasViajesTypeClavePaginacion

    ''' <summary>
    ''' AnonymousType on this class means the schema declares the type inline inside
    ''' ClavePaginacion, so it has no type name of its own in the XML; it carries only this one
    ''' element.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType

    '''<remarks/>
    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaType)
            Me.contraparteField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
Public Class LRFiltroCobrosMetalicoType
    Inherits RegistroSii

    ''' <summary>
    ''' Same layout as LRFiltroAgenciasViajesType, with CobroModificado in place of
    ''' RegistroModificado and its own pagination class; a change to one filter's shape is not
    ''' carried over to the other.
    ''' </summary>
    Private contraparteField As ContraparteConsultaType

    Private fechaPresentacionField As RangoFechaPresentacionType

    Private cobroModificadoField As FacturaModificadaType

    ''' <summary>
    ''' While False, CobroModificado is skipped on output whatever cobroModificadoField holds; after
    ''' deserialization it tells whether the element was present.
    ''' </summary>
    Private cobroModificadoFieldSpecified As Boolean

    Private clavePaginacionField As LRFiltroCobrosMetalicoTypeClavePaginacion

    '''<remarks/>
    Public Property Contraparte() As ContraparteConsultaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As ContraparteConsultaType)
            Me.contraparteField = value
        End Set
    End Property

    '''<remarks/>
    Public Property FechaPresentacion() As RangoFechaPresentacionType
        Get
            Return Me.fechaPresentacionField
        End Get
        Set(ByVal value As RangoFechaPresentacionType)
            Me.fechaPresentacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property CobroModificado() As FacturaModificadaType
        Get
            Return Me.cobroModificadoField
        End Get
        Set(ByVal value As FacturaModificadaType)
            Me.cobroModificadoField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property CobroModificadoSpecified() As Boolean
        Get
            Return Me.cobroModificadoFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.cobroModificadoFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property ClavePaginacion() As LRFiltroCobrosMetalicoTypeClavePaginacion
        Get
            Return Me.clavePaginacionField
        End Get
        Set(ByVal value As LRFiltroCobrosMetalicoTypeClavePaginacion)
            Me.clavePaginacionField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
Public Class LRFiltroCobrosMetalicoTypeClavePaginacion

    ''' <summary>
    ''' Same single-Contraparte shape as LRFiltroAgenciasViajesTypeClavePaginacion, kept as its own
    ''' class because each inline schema type gets a separate class.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType

    '''<remarks/>
    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaType)
            Me.contraparteField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
Public Class LRFiltroOperacionesSegurosType
    Inherits RegistroSii

    ''' <summary>
    ''' Of the five filters, only this one carries an operation key. Its elements come out as
    ''' Contraparte, ClaveOperacion, FechaPresentacion, OperacionModificada, ClavePaginacion,
    ''' following declaration order.
    ''' </summary>
    Private contraparteField As ContraparteConsultaType

    Private claveOperacionField As ClaveOperacionType

    ''' <summary>
    ''' Gates ClaveOperacion independently of operacionModificadaFieldSpecified, so either optional
    ''' element can be emitted without the other.
    ''' </summary>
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
        Set(ByVal value As ContraparteConsultaType)
            Me.contraparteField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ClaveOperacion() As ClaveOperacionType
        Get
            Return Me.claveOperacionField
        End Get
        Set(ByVal value As ClaveOperacionType)
            Me.claveOperacionField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property ClaveOperacionSpecified() As Boolean
        Get
            Return Me.claveOperacionFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.claveOperacionFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property FechaPresentacion() As RangoFechaPresentacionType
        Get
            Return Me.fechaPresentacionField
        End Get
        Set(ByVal value As RangoFechaPresentacionType)
            Me.fechaPresentacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property OperacionModificada() As FacturaModificadaType
        Get
            Return Me.operacionModificadaField
        End Get
        Set(ByVal value As FacturaModificadaType)
            Me.operacionModificadaField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property OperacionModificadaSpecified() As Boolean
        Get
            Return Me.operacionModificadaFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.operacionModificadaFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property ClavePaginacion() As LRFiltroOperacionesSegurosTypeClavePaginacion
        Get
            Return Me.clavePaginacionField
        End Get
        Set(ByVal value As LRFiltroOperacionesSegurosTypeClavePaginacion)
            Me.clavePaginacionField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
Public Class LRFiltroOperacionesSegurosTypeClavePaginacion

    ''' <summary>
    ''' Unlike the other two pagination classes, this one pairs Contraparte with ClaveOperacion, and
    ''' here ClaveOperacion has no Specified companion, so no flag controls whether it is written.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType

    Private claveOperacionField As ClaveOperacionType

    '''<remarks/>
    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaType)
            Me.contraparteField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ClaveOperacion() As ClaveOperacionType
        Get
            Return Me.claveOperacionField
        End Get
        Set(ByVal value As ClaveOperacionType)
            Me.claveOperacionField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
Public Class LRFiltroDetOperIntracomunitariasType
    Inherits RegistroSii

    ''' <summary>
    ''' The intra-community and capital-goods filters select by IDFactura, of type
    ''' IDFacturaConsulta1Type, instead of by a Contraparte.
    ''' </summary>
    Private iDFacturaField As IDFacturaConsulta1Type

    Private fechaPresentacionField As RangoFechaPresentacionType

    Private facturaModificadaField As FacturaModificadaType

    Private facturaModificadaFieldSpecified As Boolean

    ''' <summary>
    ''' ClavePaginacion here reuses the named IDFacturaComunitariaType rather than an anonymous
    ''' class. The element is still called ClavePaginacion, but its content follows that type.
    ''' </summary>
    Private clavePaginacionField As IDFacturaComunitariaType

    '''<remarks/>
    Public Property IDFactura() As IDFacturaConsulta1Type
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaConsulta1Type)
            Me.iDFacturaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property FechaPresentacion() As RangoFechaPresentacionType
        Get
            Return Me.fechaPresentacionField
        End Get
        Set(ByVal value As RangoFechaPresentacionType)
            Me.fechaPresentacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property FacturaModificada() As FacturaModificadaType
        Get
            Return Me.facturaModificadaField
        End Get
        Set(ByVal value As FacturaModificadaType)
            Me.facturaModificadaField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property FacturaModificadaSpecified() As Boolean
        Get
            Return Me.facturaModificadaFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.facturaModificadaFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property ClavePaginacion() As IDFacturaComunitariaType
        Get
            Return Me.clavePaginacionField
        End Get
        Set(ByVal value As IDFacturaComunitariaType)
            Me.clavePaginacionField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
Public Class LRFiltroBienInversionType
    Inherits RegistroSii

    Private iDFacturaField As IDFacturaConsulta1Type

    Private fechaPresentacionField As RangoFechaPresentacionType

    Private facturaModificadaField As FacturaModificadaType

    Private facturaModificadaFieldSpecified As Boolean

    ''' <summary>
    ''' Plain string written as the IdentificacionBien element exactly as set; Nothing omits it, and
    ''' no length or format check is made.
    ''' </summary>
    Private identificacionBienField As String

    ''' <summary>
    ''' Pagination for this filter uses the named ClavePaginacionBienType, which is distinct from
    ''' the ClavePaginacion classes above.
    ''' </summary>
    Private clavePaginacionField As ClavePaginacionBienType

    '''<remarks/>
    Public Property IDFactura() As IDFacturaConsulta1Type
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaConsulta1Type)
            Me.iDFacturaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property FechaPresentacion() As RangoFechaPresentacionType
        Get
            Return Me.fechaPresentacionField
        End Get
        Set(ByVal value As RangoFechaPresentacionType)
            Me.fechaPresentacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property FacturaModificada() As FacturaModificadaType
        Get
            Return Me.facturaModificadaField
        End Get
        Set(ByVal value As FacturaModificadaType)
            Me.facturaModificadaField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlIgnoreAttribute()> _
    Public Property FacturaModificadaSpecified() As Boolean
        Get
            Return Me.facturaModificadaFieldSpecified
        End Get
        Set(ByVal value As Boolean)
            Me.facturaModificadaFieldSpecified = value
        End Set
    End Property

    '''<remarks/>
    Public Property IdentificacionBien() As String
        Get
            Return Me.identificacionBienField
        End Get
        Set(ByVal value As String)
            Me.identificacionBienField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ClavePaginacion() As ClavePaginacionBienType
        Get
            Return Me.clavePaginacionField
        End Get
        Set(ByVal value As ClavePaginacionBienType)
            Me.clavePaginacionField = value
        End Set
    End Property
End Class

End Namespace
