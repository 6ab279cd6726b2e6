' Holds the request entry sent to the IESM1V1 service call, plus the types that deliver that
' call's asynchronous result. XmlSerializer writes an AsientoSM1TyPe and its nested
' identifying-data object as elements in the schema namespace named in their type attributes. The
' properties only wrap fields and do no checks, so whatever the caller assigns is sent as is. When
' the asynchronous call finishes, the results array and any error or cancellation state arrive in
' an IESM1V1CompletedEventArgs, which is passed to handlers matching IESM1V1CompletedEventHandler.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Expertis.Business.BodegaSilicie.ImpuestosAlmacenesSuministro
    
    ''' <summary>
    ''' The namespace in XmlType qualifies every child element written for this class, so it has to
    ''' match the schema the service expects. Serializable also lets the object go through binary or
    ''' remoting serialization.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _ 
        "si/lico/ws/v1/altas/alm/IESM1V1Ent.xsd")>  _
    Public Class AsientoSM1TyPe
        
        ''' <summary>
        ''' Holds the identifying-data child. When it is Nothing, the whole
        ''' DatosIdentificativosAsiento element is left out, along with its two nil-capable strings.
        ''' </summary>
        Private datosIdentificativosAsientoField As AsientoSM1TyPeDatosIdentificativosAsiento
        
        Private datosFechaField As DatosFechaType
        
        Private datosMovimientoField As DatosMovimientoType
        
        Private datosJustificanteField As DatosJustificanteType
        
        Private datosOrigenDestinoField As DatosOrigenDestinoType
        
        Private datosRepercusionField As DatosRepercusionType
        
        Private datosProductoField As DatosProductoAlmDepType
        
        ''' <summary>
        ''' Nothing and an empty string give different XML: Nothing becomes a nil element, while ""
        ''' becomes an empty element with no nil marker.
        ''' </summary>
        Private observacionesField As String
        
        ''' <summary>
        ''' Properties without IsNullable are left out of the XML entirely when Nothing.
        ''' </summary>
        Public Property DatosIdentificativosAsiento() As AsientoSM1TyPeDatosIdentificativosAsiento
            Get
                Return Me.datosIdentificativosAsientoField
            End Get
            Set
                ' The setter keeps the caller's reference, so changing that object later also
                ' changes what gets serialized.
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
        
        Public Property DatosProducto() As DatosProductoAlmDepType
            Get
                Return Me.datosProductoField
            End Get
            Set
                Me.datosProductoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' With IsNullable true, Nothing is written as an empty element marked xsi:nil="true"
        ''' instead of being left out.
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
    ''' AnonymousType=true means this class maps to the inline type of the
    ''' DatosIdentificativosAsiento element, not to a named schema type. Its namespace must stay the
    ''' same as the parent's.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _ 
        "si/lico/ws/v1/altas/alm/IESM1V1Ent.xsd")>  _
    Public Class AsientoSM1TyPeDatosIdentificativosAsiento
        
        ''' <summary>
        ''' Holds the internal reference number. Because its property is nil-capable, an unset value
        ''' still produces an element.
        ''' </summary>
        Private numReferenciaInternoField As String
        
        ''' <summary>
        ''' Holds the previous entry number. Like the field above, it appears in the XML as a nil
        ''' element when it is Nothing.
        ''' </summary>
        Private numAsientoPrevioField As String
        
        ''' <summary>
        ''' Nothing here is sent as a nil element, not omitted.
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
        
        ''' <summary>
        ''' Nothing here is sent as a nil element, not omitted.
        ''' </summary>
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
    ''' Carries the outcome of one asynchronous IESM1V1 call to the completion handler. It pairs the
    ''' raw results array with the base class's Error, Cancelled and UserState.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IESM1V1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the result objects of one call. Only index 0 is read, as the response.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can create these arguments.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps the exception and the cancelled flag. RaiseExceptionIfNecessary
            ' uses them later to decide whether reading Result throws.
            MyBase.New(exception, cancelled, userState)
            ' Only the array reference is kept, so every read of Result sees the same array.
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' If the call failed, reading Result throws an exception that wraps Error. If it was
        ''' cancelled, it throws InvalidOperationException. Otherwise it returns the response.
        ''' </summary>
        Public ReadOnly Property Result() As IESM1V1SalType
            Get
                ' The getter rethrows if the call failed or was cancelled, so check Error and
                ' Cancelled before reading Result from an event handler.
                Me.RaiseExceptionIfNecessary
                ' The response object is the first element of the results array.
                Return CType(Me.results(0),IESM1V1SalType)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Signature of the handler for the completion event of the asynchronous IESM1V1 call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922")>  _
    Public Delegate Sub IESM1V1CompletedEventHandler(ByVal sender As Object, ByVal e As IESM1V1CompletedEventArgs)
End Namespace
