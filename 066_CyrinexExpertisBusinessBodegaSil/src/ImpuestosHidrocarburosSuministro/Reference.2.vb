' Defines XML-serializable message types for the reply to the IESH1V1 operation, plus the event
' arguments that deliver that reply when the call runs asynchronously. IESH1V1SalType is the outer
' result. Its single Item holds either an error message or an IESH1V1Sal, whose Cabecera carries a
' CabeceraMensajeTypeResponse and whose Cuerpo lists AsientoRespuestaSH1TyPe entries.
' AsientoSH1TyPe and its identifying-data class describe an entry in the input schema's namespace.
' IESH1V1CompletedEventArgs wraps the raw results array of a finished call and casts its first
' element to IESH1V1SalType when read. Option Compare Text makes the = operator compare strings
' case-insensitively throughout the module.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ImpuestosHidrocarburosSuministro
    
    ''' <summary>
    ''' Reply header holding a message identifier and two nested data blocks; no value is checked
    ''' when it is set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/a"& _ 
        "dsi/lico/ws/v1/comun/Cabeceras.xsd")>  _
    Public Class CabeceraMensajeTypeResponse
        
        Private identificadorMensajeField As String
        
        Private datosEstablecimientoField As DatosEstablecimientoType
        
        Private datosPresentacionField As DatosPresentacionType
        
        ''' <summary>
        ''' IsNullable makes a Nothing identifier serialize as an element marked xsi:nil instead of
        ''' being left out, so the element is always present in output.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdentificadorMensaje() As String
            Get
                Return Me.identificadorMensajeField
            End Get
            Set
                Me.identificadorMensajeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Without IsNullable, a Nothing value here is simply omitted from the serialized header.
        ''' </summary>
        Public Property DatosEstablecimiento() As DatosEstablecimientoType
            Get
                Return Me.datosEstablecimientoField
            End Get
            Set
                Me.datosEstablecimientoField = value
            End Set
        End Property
        
        Public Property DatosPresentacion() As DatosPresentacionType
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply body root: Id and Test are written as attributes of this element, while Cabecera and
    ''' Cuerpo become child elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/a"& _ 
        "dsi/lico/ws/v1/altas/hid/IESH1V1Sal.xsd")>  _
    Public Class IESH1V1Sal

        Private cabeceraField As CabeceraMensajeTypeResponse

        Private cuerpoField() As AsientoRespuestaSH1TyPe

        Private idField As String

        Private testField As String

        Public Property Cabecera() As CabeceraMensajeTypeResponse
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property

        ''' <summary>
        ''' Cuerpo is written as one wrapper element with an Asiento child per array entry.
        ''' IsNullable false means Nothing entries are skipped rather than written as nil. A Nothing
        ''' array omits the wrapper, while an empty array writes it with no children.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("Asiento", IsNullable:=false)> _
        Public Property Cuerpo() As AsientoRespuestaSH1TyPe()
            Get
                Return Me.cuerpoField
            End Get
            Set
                Me.cuerpoField = value
            End Set
        End Property

        ''' <summary>
        ''' Serialized as an attribute of IESH1V1Sal; a Nothing value leaves the attribute out.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()> _
        Public Property Test() As String
            Get
                Return Me.testField
            End Get
            Set
                Me.testField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Outer result returned by the operation: its one Item carries either an error or a normal
    ''' reply, never both.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/a"& _
        "dsi/lico/ws/v1/altas/hid/IESH1V1.wsdl")>  _
    Public Class IESH1V1SalType
        
        Private itemField As Object
        
        ''' <summary>
        ''' On write, the element name comes from Item's runtime type: a MensajeError becomes
        ''' ErrorSalida and an IESH1V1Sal becomes IESH1V1Sal, each in its own namespace. On read,
        ''' the element name picks the type, so callers test Item with TypeOf before casting.
        ''' Assigning any other type makes serialization fail.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ErrorSalida", GetType(MensajeError), [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/"& _ 
            "adsi/lico/ws/v1/comun/Error.xsd"),  _
         System.Xml.Serialization.XmlElementAttribute("IESH1V1Sal", GetType(IESH1V1Sal), [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/"& _ 
            "adsi/lico/ws/v1/altas/hid/IESH1V1Sal.xsd")>  _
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
    ''' Entry data in the input schema's namespace, grouping eight nested blocks and a free-text
    ''' remark; nothing here requires any block to be set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/a"& _
        "dsi/lico/ws/v1/altas/hid/IESH1V1Ent.xsd")>  _
    Public Class AsientoSH1TyPe
        
        Private datosIdentificativosAsientoField As AsientoSH1TyPeDatosIdentificativosAsiento
        
        Private datosFechaField As DatosFechaType
        
        Private datosMovimientoField As DatosMovimientoType
        
        Private datosOpeTransformacionField As DatosOpeTransformacionType
        
        Private datosJustificanteField As DatosJustificanteType
        
        Private datosOrigenDestinoField As DatosOrigenDestinoType
        
        Private datosRepercusionField As DatosRepercusionType
        
        Private datosProductoField As DatosProductoTypeHidrocarburos
        
        Private observacionesField As String
        
        Public Property DatosIdentificativosAsiento() As AsientoSH1TyPeDatosIdentificativosAsiento
            Get
                Return Me.datosIdentificativosAsientoField
            End Get
            Set
                Me.datosIdentificativosAsientoField = value
            End Set
        End Property
        
        Public Property DatosFecha() As DatosFechaType
            Get
                Return Me.datosFechaField
            End Get
            Set
                Me.datosFechaField = value
            End Set
        End Property
        
        Public Property DatosMovimiento() As DatosMovimientoType
            Get
                Return Me.datosMovimientoField
            End Get
            Set
                Me.datosMovimientoField = value
            End Set
        End Property
        
        Public Property DatosOpeTransformacion() As DatosOpeTransformacionType
            Get
                Return Me.datosOpeTransformacionField
            End Get
            Set
                Me.datosOpeTransformacionField = value
            End Set
        End Property
        
        Public Property DatosJustificante() As DatosJustificanteType
            Get
                Return Me.datosJustificanteField
            End Get
            Set
                Me.datosJustificanteField = value
            End Set
        End Property
        
        Public Property DatosOrigenDestino() As DatosOrigenDestinoType
            Get
                Return Me.datosOrigenDestinoField
            End Get
            Set
                Me.datosOrigenDestinoField = value
            End Set
        End Property
        
        Public Property DatosRepercusion() As DatosRepercusionType
            Get
                Return Me.datosRepercusionField
            End Get
            Set
                Me.datosRepercusionField = value
            End Set
        End Property
        
        Public Property DatosProducto() As DatosProductoTypeHidrocarburos
            Get
                Return Me.datosProductoField
            End Get
            Set
                Me.datosProductoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' IsNullable keeps an Observaciones element, marked nil, in the output when the value is
        ''' Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Observaciones() As String
            Get
                Return Me.observacionesField
            End Get
            Set
                Me.observacionesField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' AnonymousType maps this class to the unnamed complex type declared inline for
    ''' DatosIdentificativosAsiento, so it has no XML type name of its own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/a"& _ 
        "dsi/lico/ws/v1/altas/hid/IESH1V1Ent.xsd")>  _
    Public Class AsientoSH1TyPeDatosIdentificativosAsiento
        
        Private numReferenciaInternoField As String
        
        Private numAsientoPrevioField As String
        
        ''' <summary>
        ''' Both identifiers are nillable strings: Nothing serializes as a nil element, never as an
        ''' absent one.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property NumReferenciaInterno() As String
            Get
                Return Me.numReferenciaInternoField
            End Get
            Set
                Me.numReferenciaInternoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property NumAsientoPrevio() As String
            Get
                Return Me.numAsientoPrevioField
            End Get
            Set
                Me.numAsientoPrevioField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event data for a finished asynchronous IESH1V1 call. It carries the raw results array
    ''' alongside the error, cancellation flag and caller state held by the base class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IESH1V1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Array returned by the SOAP invocation; the reply is its first element.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' RaiseExceptionIfNecessary throws first if the call was cancelled or failed, so the cast
        ''' runs only on a completed reply. Reading Result after an error rethrows that error
        ''' wrapped in a TargetInvocationException.
        ''' </summary>
        Public ReadOnly Property Result() As IESH1V1SalType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),IESH1V1SalType)
            End Get
        End Property
    End Class

End Namespace
