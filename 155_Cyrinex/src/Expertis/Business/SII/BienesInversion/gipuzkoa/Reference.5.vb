' Maps the XML of SII query requests and responses for Gipuzkoa to objects and back through
' XmlSerializer: response containers, query filters and their paging keys. Each class only holds
' private fields behind get/set properties and has no logic, so all behaviour comes from the
' serialization attributes. Response classes derive from RespuestaConsultaLRFacturasType or
' RespuestaConsultaFacturaCobrosType, which carry the period, the paging indicator and the result,
' and each subclass adds one repeated record list. Filters derive from RegistroSii, and the
' XmlInclude lists on the bases let the serializer read and write subclasses through references
' typed as the base. Optional value members are written only when their paired Specified flag is
' true.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Expertis.Business.SII.BienesInversion.gipuzkoa
    
    ''' <summary>
    ''' Adds a list of records to the inherited RespuestaConsultaInmueblesType. XmlSerializer writes
    ''' inherited members before the ones declared here, so the record elements come after whatever
    ''' the base class emits. The XmlType namespace places this class's own elements in the
    ''' RespuestaConsultaLR.xsd namespace. SerializableAttribute also allows runtime serialization
    ''' of the private fields, and DebuggerStepThroughAttribute makes the debugger step over these
    ''' accessors, as it does for every class below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaInmueblesAdicionalesType
        Inherits Cyrinex.Expertis.Business.SII.BienesInversion.gipuzkoa.RespuestaConsultaInmueblesType
        
        ''' <summary>
        ''' Backing array for the records. When it is Nothing the serializer writes no record
        ''' elements at all, and on reading it fills this field with a new array.
        ''' </summary>
        Private registroRespuestaConsultaInmueblesAdicionalesField() As RegistroRespuestaConsultaInmueblesAdicionalesType
        
        ''' <summary>
        ''' XmlElementAttribute on an array property writes each item as a sibling element with this
        ''' name and no wrapping element. For example, an array of three records gives three
        ''' consecutive RegistroRespuestaConsultaInmueblesAdicionales elements, while an empty array
        ''' or Nothing gives none.
        ''' </summary>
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
    
    ''' <summary>
    ''' Response holding an invoice identifier, a paging indicator and a result. The XmlInclude of
    ''' RespuestaConsultaCobrosType lets a reference typed as this class hold that subclass. The
    ''' serializer then marks the element with xsi:type so that reading it back creates the subclass
    ''' again.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType))>  _
    Public Class RespuestaConsultaFacturaCobrosType
        Inherits Cyrinex.Expertis.Business.SII.BienesInversion.gipuzkoa.ConsultaInformacion
        
        ''' <summary>
        ''' Holds the invoice identifier written as the IDFactura element. Nothing means that
        ''' element is left out.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType
        
        ''' <summary>
        ''' Holds the paging indicator returned with the result. The meaning of its values comes
        ''' from IndicadorPaginacionType, which is declared elsewhere.
        ''' </summary>
        Private indicadorPaginacionField As IndicadorPaginacionType
        
        ''' <summary>
        ''' Holds the query result value, of type ResultadoConsultaType.
        ''' </summary>
        Private resultadoConsultaField As ResultadoConsultaType
        
        ''' <summary>
        ''' This property has no XmlElement attribute, so the element name is the property name in
        ''' this class's namespace. The serializer in practice follows declaration order here, so
        ''' reordering these three properties can change the element order the schema expects.
        ''' </summary>
        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set
                Me.indicadorPaginacionField = value
            End Set
        End Property
        
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Subclass used for payment-collection query responses. The inherited IDFactura,
    ''' IndicadorPaginacion and ResultadoConsulta elements are written first, then the records, then
    ''' ClavePaginacion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaCobrosType
        Inherits Cyrinex.Expertis.Business.SII.BienesInversion.gipuzkoa.RespuestaConsultaFacturaCobrosType
        
        ''' <summary>
        ''' Backing array for the collection records. Nothing writes no record elements.
        ''' </summary>
        Private registroRespuestaConsultaCobrosField() As RegistroRespuestaConsultaCobrosType
        
        ''' <summary>
        ''' Paging key returned as a Double. Because Double is a value type, it is never Nothing, so
        ''' its presence is controlled only by clavePaginacionFieldSpecified.
        ''' </summary>
        Private clavePaginacionField As Double
        
        ''' <summary>
        ''' Presence flag for clavePaginacionField. When reading, the serializer sets it to True if
        ''' a ClavePaginacion element was present and leaves it False otherwise.
        ''' </summary>
        Private clavePaginacionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Each record becomes its own RegistroRespuestaConsultaCobros element, with no wrapper
        ''' around the list.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaCobros")>  _
        Public Property RegistroRespuestaConsultaCobros() As RegistroRespuestaConsultaCobrosType()
            Get
                Return Me.registroRespuestaConsultaCobrosField
            End Get
            Set
                Me.registroRespuestaConsultaCobrosField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The value is only written when ClavePaginacionSpecified is True. For example, setting
        ''' ClavePaginacion to 5 without setting the flag writes no ClavePaginacion element at all.
        ''' A value of 0 with the flag set to True is written as a real 0.
        ''' </summary>
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer finds it by the name
        ''' pattern, which is the property name plus Specified, and uses it to decide whether
        ''' ClavePaginacion is written. Renaming either property breaks that pairing.
        ''' </summary>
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
    
    ''' <summary>
    ''' Shared base for the ledger query responses, holding the period, the paging indicator and the
    ''' result. Each XmlInclude registers a subclass that adds one record array, so a reference
    ''' typed as this class can carry any of them, marked with xsi:type. A new subclass needs its
    ''' own XmlInclude entry here before it can be handled through the base type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType))>  _
    Public Class RespuestaConsultaLRFacturasType
        Inherits Cyrinex.Expertis.Business.SII.BienesInversion.gipuzkoa.ConsultaInformacion
        
        ''' <summary>
        ''' Holds the period as a nested anonymous type instead of RegistroSiiPeriodoLiquidacion,
        ''' because the two belong to different XML namespaces.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaConsultaLRFacturasTypePeriodoLiquidacion
        
        ''' <summary>
        ''' Holds the paging indicator. It is written after PeriodoLiquidacion and before
        ''' ResultadoConsulta.
        ''' </summary>
        Private indicadorPaginacionField As IndicadorPaginacionType
        
        ''' <summary>
        ''' Holds the result value. It is shared by every ledger response subclass, and the subclass
        ''' record array is written after it.
        ''' </summary>
        Private resultadoConsultaField As ResultadoConsultaType
        
        Public Property PeriodoLiquidacion() As RespuestaConsultaLRFacturasTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set
                Me.periodoLiquidacionField = value
            End Set
        End Property
        
        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set
                Me.indicadorPaginacionField = value
            End Set
        End Property
        
        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' AnonymousType:=true means this class matches a complex type defined inline in the schema
    ''' rather than a named one, so its name never appears in the XML. It has the same two members
    ''' as RegistroSiiPeriodoLiquidacion, but the two classes cannot be swapped for each other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRFacturasTypePeriodoLiquidacion
        
        ''' <summary>
        ''' The exercise value is kept as a String and written exactly as given. No format or range
        ''' check is made here.
        ''' </summary>
        Private ejercicioField As String
        
        ''' <summary>
        ''' Period value of type TipoPeriodoType. It has no Specified companion, so no flag controls
        ''' whether it is written.
        ''' </summary>
        Private periodoField As TipoPeriodoType
        
        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set
                Me.ejercicioField = value
            End Set
        End Property
        
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set
                Me.periodoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Ledger response for insurance operations. It adds one record array to the inherited period,
    ''' paging indicator and result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLROperacionesSegurosType
        Inherits Cyrinex.Expertis.Business.SII.BienesInversion.gipuzkoa.RespuestaConsultaLRFacturasType
        
        ''' <summary>
        ''' Backing array for the insurance records. Note that the element name contains LR while
        ''' the record type name does not.
        ''' </summary>
        Private registroRespuestaConsultaLROperacionesSegurosField() As RegistroRespuestaConsultaOperacionesSegurosType
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRAgenciasViajesType
        Inherits Cyrinex.Expertis.Business.SII.BienesInversion.gipuzkoa.RespuestaConsultaLRFacturasType
        
        ''' <summary>
        ''' Backing array for the travel agency records. Nothing writes no record elements.
        ''' </summary>
        Private registroRespuestaConsultaLRAgenciasViajesField() As RegistroRespuestaConsultaAgenciasViajesType
        
        ''' <summary>
        ''' Each record becomes its own RegistroRespuestaConsultaLRAgenciasViajes element, with no
        ''' wrapper around the list.
        ''' </summary>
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRCobrosMetalicoType
        Inherits Cyrinex.Expertis.Business.SII.BienesInversion.gipuzkoa.RespuestaConsultaLRFacturasType
        
        ''' <summary>
        ''' Backing array for the cash collection records. Nothing writes no record elements.
        ''' </summary>
        Private registroRespuestaConsultaLRCobrosMetalicoField() As RegistroRespuestaConsultaCobrosMetalicoType
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRDetOperIntracomunitariasType
        Inherits Cyrinex.Expertis.Business.SII.BienesInversion.gipuzkoa.RespuestaConsultaLRFacturasType
        
        ''' <summary>
        ''' Backing array for the records of the
        ''' RegistroRespuestaConsultaDetOperIntracomunitariasType type.
        ''' </summary>
        Private registroRespuestaConsultaLRDetOperIntracomunitariasField() As RegistroRespuestaConsultaDetOperIntracomunitariasType
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRBienesInversionType
        Inherits Cyrinex.Expertis.Business.SII.BienesInversion.gipuzkoa.RespuestaConsultaLRFacturasType
        
        ''' <summary>
        ''' The element is named RegistroRespuestaConsultaLRBienesInversion, while its items are of
        ''' type RegistroRespuestaConsultaBienesType.
        ''' </summary>
        Private registroRespuestaConsultaLRBienesInversionField() As RegistroRespuestaConsultaBienesType
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRFacturasRecibidasType
        Inherits Cyrinex.Expertis.Business.SII.BienesInversion.gipuzkoa.RespuestaConsultaLRFacturasType
        
        ''' <summary>
        ''' Backing array for the received invoice records. Nothing writes no record elements.
        ''' </summary>
        Private registroRespuestaConsultaLRFacturasRecibidasField() As RegistroRespuestaConsultaRecibidasType
        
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Public Class RespuestaConsultaLRFacturasEmitidasType
        Inherits Cyrinex.Expertis.Business.SII.BienesInversion.gipuzkoa.RespuestaConsultaLRFacturasType
        
        ''' <summary>
        ''' Backing array for the issued invoice records. Nothing writes no record elements.
        ''' </summary>
        Private registroRespuestaConsultaLRFacturasEmitidasField() As RegistroRespuestaConsultaEmitidasType
        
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
    
    ''' <summary>
    ''' Query request carrying one filter. It sits in the ConsultaLR.xsd namespace, unlike the
    ''' response classes above, so its FiltroConsultaInmueblesAdicionales element is qualified with
    ''' that namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class ConsultaInmueblesAdicionalesType
        Inherits Cyrinex.Expertis.Business.SII.BienesInversion.gipuzkoa.ConsultaInformacion
        
        Private filtroConsultaInmueblesAdicionalesField As LRFiltroInmueblesAdicionalesType
        
        Public Property FiltroConsultaInmueblesAdicionales() As LRFiltroInmueblesAdicionalesType
            Get
                Return Me.filtroConsultaInmueblesAdicionalesField
            End Get
            Set
                Me.filtroConsultaInmueblesAdicionalesField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Query request carrying a payments filter. It sits in the ConsultaLR.xsd namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class ConsultaPagosType
        Inherits Cyrinex.Expertis.Business.SII.BienesInversion.gipuzkoa.ConsultaInformacion
        
        Private filtroConsultaPagosField As LRFiltroPagosType
        
        Public Property FiltroConsultaPagos() As LRFiltroPagosType
            Get
                Return Me.filtroConsultaPagosField
            End Get
            Set
                Me.filtroConsultaPagosField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Query request carrying a collections filter. It sits in the ConsultaLR.xsd namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class ConsultaCobrosType
        Inherits Cyrinex.Expertis.Business.SII.BienesInversion.gipuzkoa.ConsultaInformacion
        
        Private filtroConsultaCobrosField As LRFiltroCobrosType
        
        Public Property FiltroConsultaCobros() As LRFiltroCobrosType
            Get
                Return Me.filtroConsultaCobrosField
            End Get
            Set
                Me.filtroConsultaCobrosField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Query request for insurance operations. Its single filter is written as FiltroConsulta,
    ''' named after the property, and not as FiltroConsultaOperacionesSeguros.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRConsultaLROperacionesSegurosType
        Inherits Cyrinex.Expertis.Business.SII.BienesInversion.gipuzkoa.ConsultaInformacion
        
        Private filtroConsultaField As LRFiltroOperacionesSegurosType
        
        Public Property FiltroConsulta() As LRFiltroOperacionesSegurosType
            Get
                Return Me.filtroConsultaField
            End Get
            Set
                Me.filtroConsultaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Filter for insurance operation queries. It inherits PeriodoLiquidacion from RegistroSii,
    ''' which is written first and in the SuministroInformacion.xsd namespace, while the members
    ''' declared here use the ConsultaLR.xsd namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRFiltroOperacionesSegurosType
        Inherits Cyrinex.Expertis.Business.SII.BienesInversion.gipuzkoa.RegistroSii
        
        ''' <summary>
        ''' Counterparty to match. Nothing leaves the Contraparte element out.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType
        
        Private claveOperacionField As ClaveOperacionType
        
        ''' <summary>
        ''' Presence flag for claveOperacionField. ClaveOperacion is written only when this is True.
        ''' </summary>
        Private claveOperacionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Presentation date range. Nothing leaves the element out.
        ''' </summary>
        Private fechaPresentacionField As RangoFechaPresentacionType
        
        Private operacionModificadaField As FacturaModificadaType
        
        ''' <summary>
        ''' Presence flag for operacionModificadaField. It follows the same pattern as
        ''' claveOperacionFieldSpecified.
        ''' </summary>
        Private operacionModificadaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Paging key for continuing a query. It is a reference, so leaving it Nothing omits the
        ''' element.
        ''' </summary>
        Private clavePaginacionField As LRFiltroOperacionesSegurosTypeClavePaginacion
        
        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Its value is only written when ClaveOperacionSpecified is True. Assigning a value alone
        ''' does not put it into the request.
        ''' </summary>
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set
                Me.claveOperacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Excluded from the XML by XmlIgnore. The serializer pairs it with ClaveOperacion by name
        ''' and sets it to True on reading when the element was present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClaveOperacionSpecified() As Boolean
            Get
                Return Me.claveOperacionFieldSpecified
            End Get
            Set
                Me.claveOperacionFieldSpecified = value
            End Set
        End Property
        
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written only when OperacionModificadaSpecified is True. It has the same type as
        ''' RegistroModificado in the travel agency filter.
        ''' </summary>
        Public Property OperacionModificada() As FacturaModificadaType
            Get
                Return Me.operacionModificadaField
            End Get
            Set
                Me.operacionModificadaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Controls whether OperacionModificada is written, and is set when reading. Like the other
        ''' Specified flags, it is never itself written to the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property OperacionModificadaSpecified() As Boolean
            Get
                Return Me.operacionModificadaFieldSpecified
            End Get
            Set
                Me.operacionModificadaFieldSpecified = value
            End Set
        End Property
        
        Public Property ClavePaginacion() As LRFiltroOperacionesSegurosTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Counterparty used in query filters. It holds a name and an identifier that can take one of
    ''' two forms. It sits in the SuministroInformacion.xsd namespace, so its child elements use
    ''' that namespace even inside a ConsultaLR filter.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class ContraparteConsultaType
        
        ''' <summary>
        ''' Counterparty name, written as NombreRazon. Nothing leaves the element out.
        ''' </summary>
        Private nombreRazonField As String
        
        ''' <summary>
        ''' Holds either a String or an IDOtroType. The field is typed Object so it can take either
        ''' one.
        ''' </summary>
        Private itemField As Object
        
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set
                Me.nombreRazonField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The serializer chooses the element name from the runtime type: a String is written as
        ''' NIF, and an IDOtroType is written as IDOtro. When reading, the element name decides
        ''' which of the two types Item receives, so callers must test it with TypeOf. Assigning any
        ''' other type makes serialization fail with an InvalidOperationException, and Nothing
        ''' writes neither element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)),  _
         System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Date range used to filter by presentation date. Both ends are plain strings with no parsing,
    ''' so no check is made on format or on Desde coming before Hasta.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class RangoFechaPresentacionType
        
        ''' <summary>
        ''' Lower bound, written verbatim as Desde. Nothing omits it.
        ''' </summary>
        Private desdeField As String
        
        ''' <summary>
        ''' Upper bound, written verbatim as Hasta. Nothing omits it.
        ''' </summary>
        Private hastaField As String
        
        Public Property Desde() As String
            Get
                Return Me.desdeField
            End Get
            Set
                Me.desdeField = value
            End Set
        End Property
        
        Public Property Hasta() As String
            Get
                Return Me.hastaField
            End Get
            Set
                Me.hastaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Anonymous paging key of the insurance filter. It pairs a counterparty with an operation key,
    ''' so the next page can be asked for by passing these values back in the filter's
    ''' ClavePaginacion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRFiltroOperacionesSegurosTypeClavePaginacion
        
        ''' <summary>
        ''' Counterparty of type PersonaFisicaJuridicaType. This differs from
        ''' ContraparteConsultaType, which the filter itself uses.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' Unlike the filter's ClaveOperacion, this one has no Specified flag, so nothing switches
        ''' off whether it is written.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType
        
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
    End Class
    
    ''' <summary>
    ''' Base for the registration, removal and filter records of the SuministroInformacion.xsd
    ''' namespace, providing only the period. The XmlInclude list lets a reference typed as
    ''' RegistroSii hold any listed subclass, marked with xsi:type. A subclass missing from this
    ''' list cannot be serialized through a RegistroSii reference and makes the serializer throw.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRfacturasEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaExpedidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFacturasRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRCobrosMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroBienInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRegistroLROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionIntracomunitariaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaOperacionIntracomunitariaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroDetOperIntracomunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroOperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroCobrosMetalicoType))>  _
    Public Class RegistroSii
        
        ''' <summary>
        ''' Period shared by every subclass. It is written before any member a subclass declares.
        ''' </summary>
        Private periodoLiquidacionField As RegistroSiiPeriodoLiquidacion
        
        Public Property PeriodoLiquidacion() As RegistroSiiPeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set
                Me.periodoLiquidacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Anonymous period type of RegistroSii, in the SuministroInformacion.xsd namespace. The
    ''' exercise is a String written as given, and the period has no Specified flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class RegistroSiiPeriodoLiquidacion
        
        Private ejercicioField As String
        
        Private periodoField As TipoPeriodoType
        
        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set
                Me.ejercicioField = value
            End Set
        End Property
        
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set
                Me.periodoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Filter for travel agency queries. It has the same shape as the insurance filter without an
    ''' operation key, and it names its modification marker RegistroModificado. PeriodoLiquidacion
    ''' comes from RegistroSii and is written first.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRFiltroAgenciasViajesType
        Inherits Cyrinex.Expertis.Business.SII.BienesInversion.gipuzkoa.RegistroSii
        
        ''' <summary>
        ''' Counterparty to match. It is written in the SuministroInformacion.xsd namespace because
        ''' of its type's XmlType.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType
        
        Private fechaPresentacionField As RangoFechaPresentacionType
        
        ''' <summary>
        ''' Modification marker. It is only written when registroModificadoFieldSpecified is True.
        ''' </summary>
        Private registroModificadoField As FacturaModificadaType
        
        ''' <summary>
        ''' Presence flag for registroModificadoField. It is set when reading whenever the
        ''' RegistroModificado element was present.
        ''' </summary>
        Private registroModificadoFieldSpecified As Boolean
        
        ''' <summary>
        ''' Paging key holding only a counterparty. Nothing omits it, for example on the first
        ''' request of a query.
        ''' </summary>
        Private clavePaginacionField As LRFiltroAgenciasViajesTypeClavePaginacion
        
        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = value
            End Set
        End Property
        
        Public Property RegistroModificado() As FacturaModificadaType
            Get
                Return Me.registroModificadoField
            End Get
            Set
                Me.registroModificadoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Hidden from the XML by XmlIgnore. The serializer pairs it with RegistroModificado by
        ''' name, so both must be renamed together.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RegistroModificadoSpecified() As Boolean
            Get
                Return Me.registroModificadoFieldSpecified
            End Get
            Set
                Me.registroModificadoFieldSpecified = value
            End Set
        End Property
        
        Public Property ClavePaginacion() As LRFiltroAgenciasViajesTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Anonymous paging key of the travel agency filter. It holds only a counterparty, unlike the
    ''' insurance key, which also holds an operation key.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")>  _
    Public Class LRFiltroAgenciasViajesTypeClavePaginacion
        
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
    
End Namespace
