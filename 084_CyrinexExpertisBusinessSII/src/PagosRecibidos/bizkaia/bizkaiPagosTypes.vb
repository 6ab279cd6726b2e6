' Holds the data classes that XmlSerializer maps to and from the XML of the Bizkaia SII query and
' submission schemas. No member computes or validates anything: each property only reads or writes
' its backing field. Query requests derive from ConsultaInformacion and carry one filter object.
' Query responses share a period, a pagination indicator and a result in
' RespuestaConsultaLRFacturasType, and each subclass adds one repeated record list. Submission
' responses share a CSV, presentation data, a header and a status in RespuestaCobrosPagosType, and
' two subclasses hold the per-line results. Option Compare Text makes any string comparison
' written in this file case-insensitive.
Option Compare Text

Imports System
Imports System.Diagnostics
Imports System.Xml.Serialization
Imports System.Xml.Schema
Imports System.ComponentModel

Namespace PagosRecibidos.bizkaia

    '''<remarks/>
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),
     System.ComponentModel.DesignerCategoryAttribute("code")>
    Public Class RespuestaConsultaCobrosType
        Inherits RespuestaConsultaFacturaCobrosType
        ''' <summary>
        ''' Each array item is written as its own RegistroRespuestaConsultaCobros element directly
        ''' inside this type's element. The property uses XmlElement rather than XmlArray, so there
        ''' is no wrapper element, and reading fills the array from those repeated siblings in
        ''' document order.
        ''' </summary>
        Private registroRespuestaConsultaCobrosField() As RegistroRespuestaConsultaCobrosType
        ''' <summary>
        ''' This is a Double, so it defaults to 0 and can never be Nothing. Whether it reaches the
        ''' XML is decided by clavePaginacionFieldSpecified, not by its value.
        ''' </summary>
        Private clavePaginacionField As Double
        ''' <summary>
        ''' XmlSerializer pairs this flag with ClavePaginacion through the Specified suffix. On
        ''' writing, the ClavePaginacion element is emitted only while the flag is True, so setting
        ''' ClavePaginacion to 15 with the flag left False writes no element. On reading, the
        ''' serializer sets the flag to True when the element is present. XmlIgnore on the flag's
        ''' property keeps the flag itself out of the XML.
        ''' </summary>
        Private clavePaginacionFieldSpecified As Boolean

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaCobros")>
        Public Property RegistroRespuestaConsultaCobros() As RegistroRespuestaConsultaCobrosType()
            Get
                ' Returns the stored array reference itself, not a copy, so changes a caller makes
                ' to its items are seen by any later serialization of this object.
                Return Me.registroRespuestaConsultaCobrosField
            End Get
            Set(value As RegistroRespuestaConsultaCobrosType())
                ' Stores the caller's array reference as given, with no null or length check.
                ' After Nothing is assigned, no RegistroRespuestaConsultaCobros elements are
                ' written, and the inherited members are the only content left.
                Me.registroRespuestaConsultaCobrosField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClavePaginacion() As Double
            Get
                ' Returns the stored number even when ClavePaginacionSpecified is False. A 0 here
                ' cannot tell "absent" from "zero"; check the flag for that.
                Return Me.clavePaginacionField
            End Get
            Set(value As Double)
                ' Setting the number does not touch ClavePaginacionSpecified. A caller that wants
                ' the key written must set both, in either order, before serializing.
                Me.clavePaginacionField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property ClavePaginacionSpecified() As Boolean
            Get
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set(value As Boolean)
                ' Setting this False drops ClavePaginacion from the written XML but leaves the
                ' stored number unchanged, so setting it True again restores the same value.
                Me.clavePaginacionFieldSpecified = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType))> _
    Partial Public Class RespuestaConsultaLRFacturasType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' The seven classes named in XmlInclude share these fields, and each adds only a record
        ''' array. The XmlInclude list lets a serializer built for this base type write those
        ''' subclasses with an xsi:type and map xsi:type back to them on reading. A subclass missing
        ''' from the list would fail there. Base members, including those from ConsultaInformacion,
        ''' are written before a subclass's own elements.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaConsultaLRFacturasTypePeriodoLiquidacion

        ''' <summary>
        ''' Pagination marker of the query response. Nothing in these classes ties it to the
        ''' ClavePaginacion key of RespuestaConsultaCobrosType, which belongs to a separate
        ''' hierarchy.
        ''' </summary>
        Private indicadorPaginacionField As IndicadorPaginacionType

        ''' <summary>
        ''' Overall outcome of the query, stored as given. No code here checks it against the record
        ''' arrays of the subclasses, so a caller reads the outcome and the records separately.
        ''' </summary>
        Private resultadoConsultaField As ResultadoConsultaType

        '''<remarks/>
        Public Property PeriodoLiquidacion() As RespuestaConsultaLRFacturasTypePeriodoLiquidacion
            Get
                ' Returns the shared period object. Its Ejercicio and Periodo are changed through
                ' that reference, not through this class.
                Return Me.periodoLiquidacionField
            End Get
            Set(value As RespuestaConsultaLRFacturasTypePeriodoLiquidacion)
                ' Assigning replaces the whole period object. The serializer nests its two
                ' children inside a single PeriodoLiquidacion element.
                Me.periodoLiquidacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set(value As IndicadorPaginacionType)
                Me.indicadorPaginacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set(value As ResultadoConsultaType)
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRFacturasTypePeriodoLiquidacion

        ''' <summary>
        ''' AnonymousType:=True maps this class to the inline complex type of the PeriodoLiquidacion
        ''' element, so it has no schema type name of its own and is reached only through that
        ''' property. Ejercicio is kept as text and written verbatim, with no numeric parsing or
        ''' range check.
        ''' </summary>
        Private ejercicioField As String

        ''' <summary>
        ''' Periodo sits beside Ejercicio inside the same element, and these two properties are the
        ''' whole content of the period.
        ''' </summary>
        Private periodoField As TipoPeriodoType

        '''<remarks/>
        Public Property Ejercicio() As String
            Get
                ' Returns the text exactly as read or assigned, with no trimming.
                Return Me.ejercicioField
            End Get
            Set(value As String)
                Me.ejercicioField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set(value As TipoPeriodoType)
                Me.periodoField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLROperacionesSegurosType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' The element name is set explicitly to RegistroRespuestaConsultaLROperacionesSeguros,
        ''' which differs from the item type name. Renaming the property or the item class leaves
        ''' the XML unchanged, while editing the attribute string changes what is read and written.
        ''' Items follow the inherited elements as repeated siblings.
        ''' </summary>
        Private registroRespuestaConsultaLROperacionesSegurosField() As RegistroRespuestaConsultaOperacionesSegurosType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLROperacionesSeguros")> _
        Public Property RegistroRespuestaConsultaLROperacionesSeguros() As RegistroRespuestaConsultaOperacionesSegurosType()
            Get
                ' Returns the stored reference. A response whose xsi:type names this class fills
                ' only this array among the seven subclass arrays.
                Return Me.registroRespuestaConsultaLROperacionesSegurosField
            End Get
            Set(value As RegistroRespuestaConsultaOperacionesSegurosType())
                Me.registroRespuestaConsultaLROperacionesSegurosField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRAgenciasViajesType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Record list of the travel-agency query response. Its element name
        ''' RegistroRespuestaConsultaLRAgenciasViajes is fixed by the attribute, not by the item
        ''' class RegistroRespuestaConsultaAgenciasViajesType.
        ''' </summary>
        Private registroRespuestaConsultaLRAgenciasViajesField() As RegistroRespuestaConsultaAgenciasViajesType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRAgenciasViajes")> _
        Public Property RegistroRespuestaConsultaLRAgenciasViajes() As RegistroRespuestaConsultaAgenciasViajesType()
            Get
                Return Me.registroRespuestaConsultaLRAgenciasViajesField
            End Get
            Set(value As RegistroRespuestaConsultaAgenciasViajesType())
                ' The reference is stored without copying, so a caller reusing one array for
                ' several responses shares it between them.
                Me.registroRespuestaConsultaLRAgenciasViajesField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRCobrosMetalicoType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Record list of the cash-collection query response, written as repeated
        ''' RegistroRespuestaConsultaLRCobrosMetalico elements with no wrapper.
        ''' </summary>
        Private registroRespuestaConsultaLRCobrosMetalicoField() As RegistroRespuestaConsultaCobrosMetalicoType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRCobrosMetalico")> _
        Public Property RegistroRespuestaConsultaLRCobrosMetalico() As RegistroRespuestaConsultaCobrosMetalicoType()
            Get
                Return Me.registroRespuestaConsultaLRCobrosMetalicoField
            End Get
            Set(value As RegistroRespuestaConsultaCobrosMetalicoType())
                Me.registroRespuestaConsultaLRCobrosMetalicoField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRDetOperIntracomunitariasType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Record list of the intra-community operations response. The item class drops the LR that
        ''' the element name carries, and only the attribute string is matched when reading.
        ''' </summary>
        Private registroRespuestaConsultaLRDetOperIntracomunitariasField() As RegistroRespuestaConsultaDetOperIntracomunitariasType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRDetOperIntracomunitarias")> _
        Public Property RegistroRespuestaConsultaLRDetOperIntracomunitarias() As RegistroRespuestaConsultaDetOperIntracomunitariasType()
            Get
                Return Me.registroRespuestaConsultaLRDetOperIntracomunitariasField
            End Get
            Set(value As RegistroRespuestaConsultaDetOperIntracomunitariasType())
                Me.registroRespuestaConsultaLRDetOperIntracomunitariasField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRBienesInversionType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' The element name says BienesInversion while the item class is
        ''' RegistroRespuestaConsultaBienesType. The attribute string, not either name, decides what
        ''' XML is matched.
        ''' </summary>
        Private registroRespuestaConsultaLRBienesInversionField() As RegistroRespuestaConsultaBienesType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRBienesInversion")> _
        Public Property RegistroRespuestaConsultaLRBienesInversion() As RegistroRespuestaConsultaBienesType()
            Get
                Return Me.registroRespuestaConsultaLRBienesInversionField
            End Get
            Set(value As RegistroRespuestaConsultaBienesType())
                Me.registroRespuestaConsultaLRBienesInversionField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRFacturasRecibidasType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Record list of the received-invoices query response. Reading fills only this array on an
        ''' object whose class was chosen from xsi:type or from the root type.
        ''' </summary>
        Private registroRespuestaConsultaLRFacturasRecibidasField() As RegistroRespuestaConsultaRecibidasType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFacturasRecibidas")> _
        Public Property RegistroRespuestaConsultaLRFacturasRecibidas() As RegistroRespuestaConsultaRecibidasType()
            Get
                Return Me.registroRespuestaConsultaLRFacturasRecibidasField
            End Get
            Set(value As RegistroRespuestaConsultaRecibidasType())
                Me.registroRespuestaConsultaLRFacturasRecibidasField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RespuestaConsultaLRFacturasEmitidasType
        Inherits RespuestaConsultaLRFacturasType

        ''' <summary>
        ''' Record list of the issued-invoices query response, written after the inherited period,
        ''' pagination and result elements.
        ''' </summary>
        Private registroRespuestaConsultaLRFacturasEmitidasField() As RegistroRespuestaConsultaEmitidasType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaLRFacturasEmitidas")> _
        Public Property RegistroRespuestaConsultaLRFacturasEmitidas() As RegistroRespuestaConsultaEmitidasType()
            Get
                Return Me.registroRespuestaConsultaLRFacturasEmitidasField
            End Get
            Set(value As RegistroRespuestaConsultaEmitidasType())
                Me.registroRespuestaConsultaLRFacturasEmitidasField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Partial Public Class ConsultaInmueblesAdicionalesType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Request classes from here on use the ConsultaLR namespace rather than the response
        ''' namespace, and each holds exactly one filter. No XmlElement renames the property, so its
        ''' element is named FiltroConsultaInmueblesAdicionales after the property itself.
        ''' </summary>
        Private filtroConsultaInmueblesAdicionalesField As LRFiltroInmueblesAdicionalesType

        '''<remarks/>
        Public Property FiltroConsultaInmueblesAdicionales() As LRFiltroInmueblesAdicionalesType
            Get
                Return Me.filtroConsultaInmueblesAdicionalesField
            End Get
            Set(value As LRFiltroInmueblesAdicionalesType)
                Me.filtroConsultaInmueblesAdicionalesField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Partial Public Class ConsultaPagosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Filter of the payments query. It is written as a FiltroConsultaPagos element after
        ''' whatever ConsultaInformacion contributes.
        ''' </summary>
        Private filtroConsultaPagosField As LRFiltroPagosType

        '''<remarks/>
        Public Property FiltroConsultaPagos() As LRFiltroPagosType
            Get
                Return Me.filtroConsultaPagosField
            End Get
            Set(value As LRFiltroPagosType)
                ' The filter is stored by reference with no check, so changes made to the filter
                ' object after assignment are seen when the request is serialized.
                Me.filtroConsultaPagosField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Partial Public Class ConsultaCobrosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Filter of the collections query. Its element is named FiltroConsultaCobros after the
        ''' property.
        ''' </summary>
        Private filtroConsultaCobrosField As LRFiltroCobrosType

        '''<remarks/>
        Public Property FiltroConsultaCobros() As LRFiltroCobrosType
            Get
                Return Me.filtroConsultaCobrosField
            End Get
            Set(value As LRFiltroCobrosType)
                Me.filtroConsultaCobrosField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Partial Public Class LRConsultaLROperacionesSegurosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' All seven LRConsulta classes name their field filtroConsultaField and their property
        ''' FiltroConsulta, so each writes an element called FiltroConsulta, and only the filter's
        ''' class differs. Code that builds requests must pick the request class matching the filter
        ''' type it fills.
        ''' </summary>
        Private filtroConsultaField As LRFiltroOperacionesSegurosType

        '''<remarks/>
        Public Property FiltroConsulta() As LRFiltroOperacionesSegurosType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(value As LRFiltroOperacionesSegurosType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Partial Public Class LRConsultaAgenciasViajesType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Filter of the travel-agency query, held under the shared FiltroConsulta element name.
        ''' </summary>
        Private filtroConsultaField As LRFiltroAgenciasViajesType

        '''<remarks/>
        Public Property FiltroConsulta() As LRFiltroAgenciasViajesType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(value As LRFiltroAgenciasViajesType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Partial Public Class LRConsultaCobrosMetalicoType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Filter of the cash-collection query, held under the shared FiltroConsulta element name.
        ''' </summary>
        Private filtroConsultaField As LRFiltroCobrosMetalicoType

        '''<remarks/>
        Public Property FiltroConsulta() As LRFiltroCobrosMetalicoType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(value As LRFiltroCobrosMetalicoType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Partial Public Class LRConsultaDetOperIntracomunitariasType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Filter of the intra-community operations query. Its type is
        ''' LRFiltroDetOperIntracomunitariasType.
        ''' </summary>
        Private filtroConsultaField As LRFiltroDetOperIntracomunitariasType

        '''<remarks/>
        Public Property FiltroConsulta() As LRFiltroDetOperIntracomunitariasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(value As LRFiltroDetOperIntracomunitariasType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Partial Public Class LRConsultaBienesInversionType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Filter of the investment-goods query. Its type name uses the singular BienInversion,
        ''' unlike the request class.
        ''' </summary>
        Private filtroConsultaField As LRFiltroBienInversionType

        '''<remarks/>
        Public Property FiltroConsulta() As LRFiltroBienInversionType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(value As LRFiltroBienInversionType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Partial Public Class LRConsultaEmitidasType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Filter of the issued-invoices query.
        ''' </summary>
        Private filtroConsultaField As LRFiltroEmitidasType

        '''<remarks/>
        Public Property FiltroConsulta() As LRFiltroEmitidasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(value As LRFiltroEmitidasType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Partial Public Class LRConsultaRecibidasType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Filter of the received-invoices query.
        ''' </summary>
        Private filtroConsultaField As LRFiltroRecibidasType

        '''<remarks/>
        Public Property FiltroConsulta() As LRFiltroRecibidasType
            Get
                Return Me.filtroConsultaField
            End Get
            Set(value As LRFiltroRecibidasType)
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaRecibidaPagoType

        ''' <summary>
        ''' Result for one submitted payment line: the invoice identity echoed back, its
        ''' registration state and, when present, an error code and text. The two error strings are
        ''' left out of written XML while they are Nothing.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' DataType "integer" maps this String to xs:integer, which has no fixed size. Keeping it
        ''' as text means no Int32 or Int64 range limits apply, and the code is not converted to a
        ''' number anywhere in this class.
        ''' </summary>
        Private codigoErrorRegistroField As String

        ''' <summary>
        ''' Free text accompanying the error code. Nothing here requires it to be set when
        ''' CodigoErrorRegistro is set, or the reverse.
        ''' </summary>
        Private descripcionErrorRegistroField As String

        '''<remarks/>
        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaRecibidaNombreBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(value As String)
                ' Any string is accepted here. The integer form is declared only through the
                ' attribute on this property.
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaExpedidaCobroType

        ''' <summary>
        ''' Result for one submitted collection line. It has the same layout as
        ''' RespuestaRecibidaPagoType except that the invoice identity is an
        ''' IDFacturaExpedidaBCType.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType

        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' Also mapped to xs:integer through the attribute on its property, and held as text for
        ''' the same unbounded range.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        '''<remarks/>
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return Me.estadoRegistroField
            End Get
            Set(value As EstadoRegistroType)
                Me.estadoRegistroField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return Me.descripcionErrorRegistroField
            End Get
            Set(value As String)
                Me.descripcionErrorRegistroField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Partial Public Class DatosPresentacionType

        ''' <summary>
        ''' Presentation data of a submission response. Both values are plain strings with no format
        ''' check, so TimestampPresentacion carries whatever text the response held rather than a
        ''' parsed date.
        ''' </summary>
        Private nIFPresentadorField As String

        Private timestampPresentacionField As String

        '''<remarks/>
        Public Property NIFPresentador() As String
            Get
                Return Me.nIFPresentadorField
            End Get
            Set(value As String)
                Me.nIFPresentadorField = value
            End Set
        End Property

        '''<remarks/>
        Public Property TimestampPresentacion() As String
            Get
                Return Me.timestampPresentacionField
            End Get
            Set(value As String)
                Me.timestampPresentacionField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRPagosRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRCobrosEmitidasType))> _
    Partial Public Class RespuestaCobrosPagosType

        ''' <summary>
        ''' Base of the two submission-response classes named in XmlInclude. It holds the fields
        ''' common to both, and the derived class adds a RespuestaLinea array whose item type tells
        ''' payment lines from collection lines. CSV is kept as an opaque string.
        ''' </summary>
        Private cSVField As String

        ''' <summary>
        ''' Presentation block defined in the SuministroInformacion namespace, while this class
        ''' itself lives in the RespuestaSuministro namespace.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacionType

        ''' <summary>
        ''' Header of the exchange, with a version and a holder. It is stored by reference, so one
        ''' header object assigned to several responses is shared by them.
        ''' </summary>
        Private cabeceraField As CabeceraSiiCobrosPagos

        ''' <summary>
        ''' Overall status of the submission. Per-line states live separately in each RespuestaLinea
        ''' item and are not compared with this value here.
        ''' </summary>
        Private estadoEnvioField As EstadoEnvioType

        '''<remarks/>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(value As String)
                Me.cSVField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DatosPresentacion() As DatosPresentacionType
            Get
                Return Me.datosPresentacionField
            End Get
            Set(value As DatosPresentacionType)
                Me.datosPresentacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Cabecera() As CabeceraSiiCobrosPagos
            Get
                Return Me.cabeceraField
            End Get
            Set(value As CabeceraSiiCobrosPagos)
                Me.cabeceraField = value
            End Set
        End Property

        '''<remarks/>
        Public Property EstadoEnvio() As EstadoEnvioType
            Get
                Return Me.estadoEnvioField
            End Get
            Set(value As EstadoEnvioType)
                Me.estadoEnvioField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Partial Public Class CabeceraSiiCobrosPagos

        ''' <summary>
        ''' Version identifier of the exchange header, stored as given with no check against any
        ''' expected value.
        ''' </summary>
        Private iDVersionSiiField As VersionSiiType

        ''' <summary>
        ''' Holder of the exchange. Only the reference is kept, so edits to that
        ''' PersonaFisicaJuridicaESType object after assignment show up in this header.
        ''' </summary>
        Private titularField As PersonaFisicaJuridicaESType

        '''<remarks/>
        Public Property IDVersionSii() As VersionSiiType
            Get
                Return Me.iDVersionSiiField
            End Get
            Set(value As VersionSiiType)
                Me.iDVersionSiiField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Titular() As PersonaFisicaJuridicaESType
            Get
                Return Me.titularField
            End Get
            Set(value As PersonaFisicaJuridicaESType)
                Me.titularField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Partial Public Class PersonaFisicaJuridicaESType

        ''' <summary>
        ''' Identity of a person or entity: a name, a representative NIF and a NIF. None of the
        ''' three strings is checked for length or format. The properties set no Order, so the
        ''' serializer's member order decides the element sequence, and reordering these
        ''' declarations can change the written XML.
        ''' </summary>
        Private nombreRazonField As String

        ''' <summary>
        ''' Representative NIF. It is omitted from output while Nothing, so an entity without a
        ''' representative simply leaves it unset.
        ''' </summary>
        Private nIFRepresentanteField As String

        ''' <summary>
        ''' NIF of the person or entity, written last of the three elements in the current member
        ''' order.
        ''' </summary>
        Private nIFField As String

        '''<remarks/>
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        '''<remarks/>
        Public Property NIFRepresentante() As String
            Get
                Return Me.nIFRepresentanteField
            End Get
            Set(value As String)
                Me.nIFRepresentanteField = value
            End Set
        End Property

        '''<remarks/>
        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set(value As String)
                Me.nIFField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaLRPagosRecibidasType
        Inherits RespuestaCobrosPagosType

        ''' <summary>
        ''' Both submission-response subclasses use the same element name, RespuestaLinea. The
        ''' object's class, chosen from xsi:type or from the root type the serializer was built for,
        ''' decides whether each line becomes a RespuestaRecibidaPagoType or a
        ''' RespuestaExpedidaCobroType.
        ''' </summary>
        Private respuestaLineaField() As RespuestaRecibidaPagoType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaRecibidaPagoType()
            Get
                ' Returns the stored array. It holds one entry per RespuestaLinea element read, in
                ' document order.
                Return Me.respuestaLineaField
            End Get
            Set(value As RespuestaRecibidaPagoType())
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Serializable(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")> _
    Partial Public Class RespuestaLRCobrosEmitidasType
        Inherits RespuestaCobrosPagosType

        ''' <summary>
        ''' Lines for collections on issued invoices. The layout matches
        ''' RespuestaLRPagosRecibidasType except for the item type, so code handling both response
        ''' kinds must branch on the response's class.
        ''' </summary>
        Private respuestaLineaField() As RespuestaExpedidaCobroType

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaExpedidaCobroType()
            Get
                Return Me.respuestaLineaField
            End Get
            Set(value As RespuestaExpedidaCobroType())
                ' Stores the caller's array without copying or checking. After Nothing is
                ' assigned, no RespuestaLinea elements are written.
                Me.respuestaLineaField = value
            End Set
        End Property
    End Class

End Namespace
