' These classes describe the XML response of the IESH2V1 query. The outer IESH2V1SalType holds a
' single Item that is either an error message or an IESH2V1Sal result, and XmlSerializer picks
' between the two by element name. A result pairs a response header with a body. The body holds a
' flat list of Asiento elements, each read into an AsientoCompletoSH2TyPe, plus paging data the
' caller checks before asking for the next page. The XmlType and XmlElement namespace settings
' keep the service's own types separate from the shared header and error schemas, so each element
' must arrive in its expected namespace to be matched.
Option Strict Off
Option Explicit On

Imports System
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ImpuestosHidrocarburosConsulta.araba

    '''<summary>
    '''Servicio que obtiene ciertos datos identificativos de los asientos pertenecientes a los Impuestos Especiales sobre Hidrocarburos que cumplen determinadas condiciones.
    '''</summary>
    <GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     SerializableAttribute(),  _
     DebuggerStepThroughAttribute(),  _
     DesignerCategoryAttribute("code"),  _
     XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/consultas/hid/IESH2V1.wsdl")>  _
    Partial Public Class IESH2V1SalType

        ''' <summary>
        ''' Item is typed as Object because it models an XML choice. Callers test it with TypeOf
        ''' against MensajeError and IESH2V1Sal before casting, and should handle the error case
        ''' before looking for results.
        ''' </summary>
        Private itemField As Object

        ''' <summary>
        ''' On reading, an ErrorSalida element gives a MensajeError and an IESH2V1Sal element gives
        ''' an IESH2V1Sal. On writing, the runtime type picks the element name, and a value of any
        ''' other type makes serialization throw.
        ''' </summary>
        <XmlElementAttribute("ErrorSalida", GetType(MensajeError), [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Error.xsd"),  _
         XmlElementAttribute("IESH2V1Sal", GetType(IESH2V1Sal), [Namespace]:="https://sie.araba.eus/documentos/v1/consultas/hid/IESH2V1Sal.xsd")>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    '''<summary>
    '''Representa los datos identificativos de los asientos.
    '''</summary>
    <GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     SerializableAttribute(),  _
     DebuggerStepThroughAttribute(),  _
     DesignerCategoryAttribute("code"),  _
     XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/consultas/hid/IESH2V1Sal.xsd")>  _
    Partial Public Class IESH2V1Sal

        ''' <summary>
        ''' The header and body are separate child elements, and either stays Nothing after
        ''' deserialization if the response leaves it out.
        ''' </summary>
        Private cabeceraField As CabeceraConsultaTypeResponse

        Private cuerpoField As IESH2V1SalCuerpo

        Private idField As String

        Private testField As String

        Public Property Cabecera() As CabeceraConsultaTypeResponse
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraConsultaTypeResponse)
                Me.cabeceraField = value
            End Set
        End Property

        Public Property Cuerpo() As IESH2V1SalCuerpo
            Get
                Return Me.cuerpoField
            End Get
            Set(ByVal value As IESH2V1SalCuerpo)
                Me.cuerpoField = value
            End Set
        End Property

        ''' <summary>
        ''' Id and Test are XML attributes on the IESH2V1Sal element, not child elements. Both are
        ''' kept as raw strings with no parsing or validation.
        ''' </summary>
        <XmlAttributeAttribute()>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set(ByVal value As String)
                Me.idField = value
            End Set
        End Property

        <XmlAttributeAttribute()>  _
        Public Property Test() As String
            Get
                Return Me.testField
            End Get
            Set(ByVal value As String)
                Me.testField = value
            End Set
        End Property
    End Class

    <GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     SerializableAttribute(),  _
     DebuggerStepThroughAttribute(),  _
     DesignerCategoryAttribute("code"),  _
     XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Cabeceras.xsd")>  _
    Partial Public Class CabeceraConsultaTypeResponse

        Private identificadorMensajeField As String

        Private datosEstablecimientoField As DatosEstablecimientoType

        ''' <summary>
        ''' This Date has no DataType setting, so it maps to xsd dateTime and keeps the time of day,
        ''' unlike the date-only request filters. It has no Specified flag, so it is always written,
        ''' and it stays Date.MinValue if the element is missing.
        ''' </summary>
        Private fechaConsultaField As Date

        ''' <summary>
        ''' Because of IsNullable, a nil IdentificadorMensaje element and an absent one both read
        ''' back as Nothing.
        ''' </summary>
        <XmlElementAttribute(IsNullable:=True)>  _
        Public Property IdentificadorMensaje() As String
            Get
                Return Me.identificadorMensajeField
            End Get
            Set(ByVal value As String)
                Me.identificadorMensajeField = value
            End Set
        End Property

        Public Property DatosEstablecimiento() As DatosEstablecimientoType
            Get
                Return Me.datosEstablecimientoField
            End Get
            Set(ByVal value As DatosEstablecimientoType)
                Me.datosEstablecimientoField = value
            End Set
        End Property

        Public Property FechaConsulta() As Date
            Get
                Return Me.fechaConsultaField
            End Get
            Set(ByVal value As Date)
                Me.fechaConsultaField = value
            End Set
        End Property
    End Class

    '''<summary>
    '''Representa la información de los asientos y los datos para la paginación de los datos.
    '''</summary>
    <GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     SerializableAttribute(),  _
     DebuggerStepThroughAttribute(),  _
     DesignerCategoryAttribute("code"),  _
     XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sie.araba.eus/documentos/v1/consultas/hid/IESH2V1Sal.xsd")>  _
    Partial Public Class IESH2V1SalCuerpo

        ''' <summary>
        ''' XmlElement("Asiento") on the property makes each entry a repeated sibling element in the
        ''' body with no wrapper element. The array keeps the entries in the order they appear in
        ''' the response.
        ''' </summary>
        Private asientoField() As AsientoCompletoSH2TyPe

        ''' <summary>
        ''' Paginacion describes the page the entries above came from. Callers read it after
        ''' processing Asiento to decide whether to query again.
        ''' </summary>
        Private paginacionField As IESH2V1SalCuerpoPaginacion

        <XmlElementAttribute("Asiento")>  _
        Public Property Asiento() As AsientoCompletoSH2TyPe()
            Get
                Return Me.asientoField
            End Get
            Set(ByVal value As AsientoCompletoSH2TyPe())
                Me.asientoField = value
            End Set
        End Property

        Public Property Paginacion() As IESH2V1SalCuerpoPaginacion
            Get
                Return Me.paginacionField
            End Get
            Set(ByVal value As IESH2V1SalCuerpoPaginacion)
                Me.paginacionField = value
            End Set
        End Property
    End Class

    '''<summary>
    '''Representa el asiento completo.
    '''</summary>
    <GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     SerializableAttribute(),  _
     DebuggerStepThroughAttribute(),  _
     DesignerCategoryAttribute("code"),  _
     XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/consultas/hid/IESH2V1Sal.xsd")>  _
    Partial Public Class AsientoCompletoSH2TyPe

        ''' <summary>
        ''' Each section of an entry is a separate nested object that stays Nothing when its element
        ''' is absent. Code reading an entry should therefore check a section before dereferencing
        ''' it.
        ''' </summary>
        Private datosIdentificativosAsientoField As AsientoCompletoSH2TyPeDatosIdentificativosAsiento

        Private datosFechaField As DatosFechaType

        Private datosMovimientoField As DatosMovimientoType

        Private datosOpeTransformacionField As DatosOpeTransformacionType

        Private datosJustificanteField As DatosJustificanteType

        Private datosOrigenDestinoField As DatosOrigenDestinoType

        Private datosRepercusionField As DatosRepercusionType

        Private datosProductoField As DatosProductoTypeHidrocarburos

        ''' <summary>
        ''' Observaciones is the only plain string directly on the entry. With IsNullable, a nil
        ''' element and a missing one both give back Nothing.
        ''' </summary>
        Private observacionesField As String

        Private datosPresentacionField As AsientoCompletoSH2TyPeDatosPresentacion

        Public Property DatosIdentificativosAsiento() As AsientoCompletoSH2TyPeDatosIdentificativosAsiento
            Get
                Return Me.datosIdentificativosAsientoField
            End Get
            Set(ByVal value As AsientoCompletoSH2TyPeDatosIdentificativosAsiento)
                Me.datosIdentificativosAsientoField = value
            End Set
        End Property

        Public Property DatosFecha() As DatosFechaType
            Get
                Return Me.datosFechaField
            End Get
            Set(ByVal value As DatosFechaType)
                Me.datosFechaField = value
            End Set
        End Property

        Public Property DatosMovimiento() As DatosMovimientoType
            Get
                Return Me.datosMovimientoField
            End Get
            Set(ByVal value As DatosMovimientoType)
                Me.datosMovimientoField = value
            End Set
        End Property

        Public Property DatosOpeTransformacion() As DatosOpeTransformacionType
            Get
                Return Me.datosOpeTransformacionField
            End Get
            Set(ByVal value As DatosOpeTransformacionType)
                Me.datosOpeTransformacionField = value
            End Set
        End Property

        Public Property DatosJustificante() As DatosJustificanteType
            Get
                Return Me.datosJustificanteField
            End Get
            Set(ByVal value As DatosJustificanteType)
                Me.datosJustificanteField = value
            End Set
        End Property

        Public Property DatosOrigenDestino() As DatosOrigenDestinoType
            Get
                Return Me.datosOrigenDestinoField
            End Get
            Set(ByVal value As DatosOrigenDestinoType)
                Me.datosOrigenDestinoField = value
            End Set
        End Property

        Public Property DatosRepercusion() As DatosRepercusionType
            Get
                Return Me.datosRepercusionField
            End Get
            Set(ByVal value As DatosRepercusionType)
                Me.datosRepercusionField = value
            End Set
        End Property

        Public Property DatosProducto() As DatosProductoTypeHidrocarburos
            Get
                Return Me.datosProductoField
            End Get
            Set(ByVal value As DatosProductoTypeHidrocarburos)
                Me.datosProductoField = value
            End Set
        End Property

        <XmlElementAttribute(IsNullable:=True)>  _
        Public Property Observaciones() As String
            Get
                Return Me.observacionesField
            End Get
            Set(ByVal value As String)
                Me.observacionesField = value
            End Set
        End Property

        Public Property DatosPresentacion() As AsientoCompletoSH2TyPeDatosPresentacion
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As AsientoCompletoSH2TyPeDatosPresentacion)
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class

    <GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     SerializableAttribute(),  _
     DebuggerStepThroughAttribute(),  _
     DesignerCategoryAttribute("code"),  _
     XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sie.araba.eus/documentos/v1/consultas/hid/IESH2V1Sal.xsd")>  _
    Partial Public Class AsientoCompletoSH2TyPeDatosIdentificativosAsiento

        ''' <summary>
        ''' These fields cover the request-side identity filter and add NumAsientoPrevio and
        ''' MotivoAnulacion. All five are kept as strings with no parsing.
        ''' </summary>
        Private numeroAsientoField As String

        ''' <summary>
        ''' NumReferenciaInterno and NumAsientoPrevio accept xsi:nil; the other three fields are
        ''' simply left out when empty.
        ''' </summary>
        Private numReferenciaInternoField As String

        Private numAsientoPrevioField As String

        Private tipoAsientoField As String

        Private motivoAnulacionField As String

        Public Property NumeroAsiento() As String
            Get
                Return Me.numeroAsientoField
            End Get
            Set(ByVal value As String)
                Me.numeroAsientoField = value
            End Set
        End Property

        <XmlElementAttribute(IsNullable:=True)>  _
        Public Property NumReferenciaInterno() As String
            Get
                Return Me.numReferenciaInternoField
            End Get
            Set(ByVal value As String)
                Me.numReferenciaInternoField = value
            End Set
        End Property

        <XmlElementAttribute(IsNullable:=True)>  _
        Public Property NumAsientoPrevio() As String
            Get
                Return Me.numAsientoPrevioField
            End Get
            Set(ByVal value As String)
                Me.numAsientoPrevioField = value
            End Set
        End Property

        Public Property TipoAsiento() As String
            Get
                Return Me.tipoAsientoField
            End Get
            Set(ByVal value As String)
                Me.tipoAsientoField = value
            End Set
        End Property

        Public Property MotivoAnulacion() As String
            Get
                Return Me.motivoAnulacionField
            End Get
            Set(ByVal value As String)
                Me.motivoAnulacionField = value
            End Set
        End Property
    End Class

    '''<summary>
    '''Elemento que se utiliza para informar de datos independientes del asiento, referidos a la presentación del mismo. Este hecho se da, por ejemplo, en el proceso de confirmación de la información, en los documentos de devolución de impuestos y en los documentos de otras obligaciones tributarias.
    '''</summary>
    <GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     SerializableAttribute(),  _
     DebuggerStepThroughAttribute(),  _
     DesignerCategoryAttribute("code"),  _
     XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sie.araba.eus/documentos/v1/consultas/hid/IESH2V1Sal.xsd")>  _
    Partial Public Class AsientoCompletoSH2TyPeDatosPresentacion

        ''' <summary>
        ''' FechaPresentacion is serialized as dateTime and keeps the time of day. It is always
        ''' written when DatosPresentacion is present, and stays Date.MinValue if its element is
        ''' missing on input.
        ''' </summary>
        Private fechaPresentacionField As Date

        Private cSVField As String

        Public Property FechaPresentacion() As Date
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As Date)
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property
    End Class

    '''<summary>
    '''Representa la paginación.
    '''</summary>
    <GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     SerializableAttribute(),  _
     DebuggerStepThroughAttribute(),  _
     DesignerCategoryAttribute("code"),  _
     XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sie.araba.eus/documentos/v1/consultas/hid/IESH2V1Sal.xsd")>  _
    Partial Public Class IESH2V1SalCuerpoPaginacion

        ''' <summary>
        ''' PaginaActual is Decimal with no Specified flag, so it reads back as 0 when the element
        ''' is absent.
        ''' </summary>
        Private paginaActualField As Decimal

        ''' <summary>
        ''' ExistenMasRegistros is kept as the raw text from the response, so deciding whether
        ''' another page exists is a string comparison made by the caller. The accepted values are
        ''' not defined in this class.
        ''' </summary>
        Private existenMasRegistrosField As String

        Public Property PaginaActual() As Decimal
            Get
                Return Me.paginaActualField
            End Get
            Set(ByVal value As Decimal)
                Me.paginaActualField = value
            End Set
        End Property

        Public Property ExistenMasRegistros() As String
            Get
                Return Me.existenMasRegistrosField
            End Get
            Set(ByVal value As String)
                Me.existenMasRegistrosField = value
            End Set
        End Property
    End Class

End Namespace
