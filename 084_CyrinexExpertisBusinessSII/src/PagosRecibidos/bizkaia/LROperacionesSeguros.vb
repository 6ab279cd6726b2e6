' Defines a ConsultaLR query filter keyed by counterpart, operation key, submission-date range and
' modified-operation flag, plus the anonymous pagination-key class it nests. Two members of the
' filter, ClaveOperacion and OperacionModificada, are gated by their own Specified flags. Each
' flag must be set True alongside its value or XmlSerializer leaves that element out. The key
' holds a counterpart and an operation key but no flags. The caller fills the filter and key and
' passes the filter, which is registered on RegistroSii through XmlInclude, to the serializer.
Namespace PagosRecibidos.bizkaia

    ''' <summary>
    ''' Clase de espera para almacenar, por separado, los datos del registro de consulta y la clave de paginación
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class LRFiltroOperacionesSegurosType
        Inherits RegistroSii

        Private contraparteField As ContraparteConsultaType

        Private claveOperacionField As ClaveOperacionType

        ''' <summary>
        ''' Defaults to False, so a freshly built filter writes no ClaveOperacion element. The
        ''' caller sets this to True to filter by operation key.
        ''' </summary>
        Private claveOperacionFieldSpecified As Boolean

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private operacionModificadaField As FacturaModificadaType

        ''' <summary>
        ''' Independent of the ClaveOperacion flag: either, both or neither element can appear in
        ''' the output.
        ''' </summary>
        Private operacionModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' Nothing omits ClavePaginacion. An assigned key is written as a nested element with its
        ''' own Contraparte and ClaveOperacion.
        ''' </summary>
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

        ''' <summary>
        ''' XmlIgnore keeps the flag out of the XML while the serializer still reads it by name.
        ''' Deserialization sets it True when ClaveOperacion is present.
        ''' </summary>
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

        ''' <summary>
        ''' Paired with OperacionModificada by the Specified naming rule, so renaming either
        ''' property without the other stops the flag from gating the element.
        ''' </summary>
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

    ''' <summary>
    ''' Written only as the content of the filter's ClavePaginacion element. The AnonymousType
    ''' mapping gives it no schema type name of its own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class LRFiltroOperacionesSegurosTypeClavePaginacion

        ''' <summary>
        ''' Declared as PersonaFisicaJuridicaType, not the filter's ContraparteConsultaType, so it
        ''' is built separately from the filter's counterpart.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Has no Specified companion, unlike the filter's ClaveOperacion, so whether it is written
        ''' depends only on the value assigned and not on a flag.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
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
    End Class
End Namespace
