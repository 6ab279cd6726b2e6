' Defines XML-serializable data classes in the SuministroInformacion schema namespace. They cover
' a counterpart identity whose identifier is either a NIF string or an IDOtro object, a
' Desde/Hasta text range, the base record RegistroSii with its settlement period, and invoice
' identifiers used by queries and pagination keys. The classes hold no logic: XmlSerializer maps
' each public property to a child element and reads and writes the backing fields through plain
' getters and setters. RegistroSii is the shared root. Its XmlInclude list tells the serializer
' which derived record and filter classes may stand in for it, and each of those inherits the
' PeriodoLiquidacion element.
Option Strict On
Option Explicit On

Imports Microsoft.VisualBasic

Namespace FacturasEmitidas.araba
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class ContraparteConsultaType

        ''' <summary>
        ''' Written as the NombreRazon element. When left Nothing, the serializer omits the element
        ''' instead of writing an empty one.
        ''' </summary>
        Private nombreRazonField As String

        ''' <summary>
        ''' Holds either a String, written as a NIF element, or an IDOtroType, written as an IDOtro
        ''' element. The XmlElement attributes on Item choose the element name from the runtime
        ''' type, so a value of any other type makes serialization throw an
        ''' InvalidOperationException.
        ''' </summary>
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
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),  _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>  _
        Public Property Item() As Object
            Get
                ' After deserialization, the element name is not kept. A caller must test the
                ' runtime type (String versus IDOtroType) to learn which identifier the document
                ' carried.
                Return Me.itemField
            End Get
            Set
                ' No type check happens on assignment. An unsupported object is only rejected
                ' later, when the instance is serialized.
                Me.itemField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class RangoFechaPresentacionType

        ''' <summary>
        ''' Lower bound kept as raw text. No date parsing or formatting is applied, so the stored
        ''' string is written verbatim as Desde.
        ''' </summary>
        Private desdeField As String

        ''' <summary>
        ''' Upper bound, also raw text. Nothing enforces that Hasta follows Desde. If both bounds
        ''' are Nothing but the range object itself is assigned, it serializes as an empty element
        ''' with no children.
        ''' </summary>
        Private hastaField As String

        '''<remarks/>
        Public Property Desde() As String
            Get
                Return Me.desdeField
            End Get
            Set
                Me.desdeField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Hasta() As String
            Get
                Return Me.hastaField
            End Get
            Set
                Me.hastaField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroAgenciasViajesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRfacturasEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaExpedidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFacturasRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBienesInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaBienesInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRAgenciasViajesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaAgenciasViajesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRCobrosMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaCobrosMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaRegistroLROperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LROperacionIntracomunitariaType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRBajaOperacionIntracomunitariaType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroBienInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroDetOperIntracomunitariasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroOperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroCobrosMetalicoType)), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class RegistroSii

        ''' <summary>
        ''' Shared by every class listed in the XmlInclude attributes above. XmlSerializer writes
        ''' base-class members before a derived class's own, so PeriodoLiquidacion comes first
        ''' inside each derived record or filter element.
        ''' </summary>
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

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class RegistroSiiPeriodoLiquidacion

        ''' <summary>
        ''' This class is mapped as an anonymous type, meaning it is the inline content of
        ''' RegistroSii's PeriodoLiquidacion element rather than a named schema type. The year is
        ''' plain text and is not checked for length or digits here.
        ''' </summary>
        Private ejercicioField As String

        ''' <summary>
        ''' Period code. Its permitted values are whatever TipoPeriodoType defines.
        ''' </summary>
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
                ' Returned as stored. Nothing ties this value to Ejercicio.
                Return Me.periodoField
            End Get
            Set
                Me.periodoField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class IDFacturaConsulta1Type

        ''' <summary>
        ''' Issuer block with a name and a NIF-or-IDOtro identifier. This member is the only
        ''' difference from IDFacturaConsulta2Type, which has just the number and date.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaConsulta1TypeIDEmisorFactura

        ''' <summary>
        ''' Invoice series and number held as one free-text string.
        ''' </summary>
        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' Issue date as text, written verbatim with no date conversion.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

        '''<remarks/>
        Public Property IDEmisorFactura() As IDFacturaConsulta1TypeIDEmisorFactura
            Get
                ' Nothing is returned when no issuer was set or none was present in the parsed
                ' XML. In that case the serializer omits IDEmisorFactura.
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class IDFacturaConsulta1TypeIDEmisorFactura

        ''' <summary>
        ''' Same name-plus-identifier shape as ContraparteConsultaType, but declared as a separate
        ''' anonymous class nested under IDFacturaConsulta1Type. Instances of the two classes cannot
        ''' be assigned to each other even though their XML looks alike.
        ''' </summary>
        Private nombreRazonField As String

        ''' <summary>
        ''' Same NIF/IDOtro choice as in ContraparteConsultaType. Listing NIF before IDOtro here
        ''' does not change the mapping, which depends only on the runtime type of the stored
        ''' object.
        ''' </summary>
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class ClavePaginacionBienType

        ''' <summary>
        ''' Key type used by LRFiltroBienInversionType.ClavePaginacion. It carries the same three
        ''' invoice members as IDFacturaConsulta1Type, followed by IdentificacionBien.
        ''' </summary>
        Private iDEmisorFacturaField As ClavePaginacionBienTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        Private fechaExpedicionFacturaEmisorField As String

        ''' <summary>
        ''' Free text, serialized as the last child, after the three invoice members.
        ''' </summary>
        Private identificacionBienField As String

        '''<remarks/>
        Public Property IDEmisorFactura() As ClavePaginacionBienTypeIDEmisorFactura
            Get
                ' Typed as the nested anonymous issuer class below, not as
                ' IDFacturaConsulta1TypeIDEmisorFactura. An issuer object cannot be copied over
                ' directly from an IDFacturaConsulta1Type.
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

        '''<remarks/>
        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set
                Me.identificacionBienField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class ClavePaginacionBienTypeIDEmisorFactura

        ''' <summary>
        ''' Third copy of the name plus NIF-or-IDOtro shape, this one nested under
        ''' ClavePaginacionBienType.
        ''' </summary>
        Private nombreRazonField As String

        ''' <summary>
        ''' A String yields a NIF element, an IDOtroType yields an IDOtro element, and Nothing omits
        ''' both.
        ''' </summary>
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

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class IDFacturaConsulta2Type

        ''' <summary>
        ''' Invoice number without any issuer block. LRFiltroEmitidasType uses this type and carries
        ''' the other party separately in its own Contraparte member.
        ''' </summary>
        Private numSerieFacturaEmisorField As String

        Private fechaExpedicionFacturaEmisorField As String

        '''<remarks/>
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(value As String)
                ' The explicit value parameter behaves the same as the implicit form used by the
                ' other setters.
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(value As String)
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class
End Namespace
