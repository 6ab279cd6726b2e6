' These classes are the XML-serializable shapes of one web-service operation and of its
' asynchronous completion. An AsientoSA1TyPe record groups the input data into sections, one of
' which is the nested identifying-data class below. The reply is read into IESA1V1SalType, whose
' single Item holds either an error message or a success payload, depending on which element
' arrived. With the asynchronous call, the reply array is wrapped in IESA1V1CompletedEventArgs and
' handed to an IESA1V1CompletedEventHandler, and Result reads the reply back out of that array.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' Reply wrapper modelled as an XML choice, so the serializer decides the content type by the
''' element name it meets.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
    "s/aeat/adsi/lico/ws/v1/altas/alc/IESA1V1.wsdl")>  _
Public Class IESA1V1SalType
    
    ''' <summary>
    ''' Typed as Object because it may hold a MensajeError or an IESA1V1Sal, so callers must test it
    ''' with TypeOf before they cast.
    ''' </summary>
    Private itemField As Object
    
    ''' <summary>
    ''' On reading, an ErrorSalida element becomes a MensajeError and an IESA1V1Sal element becomes
    ''' an IESA1V1Sal. On writing, the runtime type of Item picks the element name, so an object of
    ''' any other type makes XmlSerializer throw InvalidOperationException.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("ErrorSalida", GetType(MensajeError), Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es"& _ 
        "/aeat/adsi/lico/ws/v1/comun/Error.xsd"),  _
     System.Xml.Serialization.XmlElementAttribute("IESA1V1Sal", GetType(IESA1V1Sal), Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es"& _ 
        "/aeat/adsi/lico/ws/v1/altas/alc/IESA1V1Sal.xsd")>  _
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
''' Input record whose properties are plain field setters with no validation. Any section left as
''' Nothing is omitted from the XML, because those properties lack IsNullable.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
    "s/aeat/adsi/lico/ws/v1/altas/alc/IESA1V1Ent.xsd")>  _
Public Class AsientoSA1TyPe
    
    Private datosIdentificativosAsientoField As AsientoSA1TyPeDatosIdentificativosAsiento
    
    Private datosFechaField As DatosFechaType
    
    Private datosMovimientoField As DatosMovimientoType
    
    Private datosOpeTransformacionField As DatosOpeTransformacionType
    
    Private datosJustificanteField As DatosJustificanteType
    
    Private datosOrigenDestinoField As DatosOrigenDestinoType
    
    Private datosRepercusionField As DatosRepercusionType
    
    Private datosProductoField As DatosProductoFabricacionAlcoholType
    
    Private observacionesField As String
    
    Public Property DatosIdentificativosAsiento() As AsientoSA1TyPeDatosIdentificativosAsiento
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
    
    Public Property DatosProducto() As DatosProductoFabricacionAlcoholType
        Get
            Return Me.datosProductoField
        End Get
        Set
            Me.datosProductoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Unlike the sections above, IsNullable means a Nothing value is still written, as an empty
    ''' element marked xsi:nil="true", instead of being left out.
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
''' AnonymousType means this class has no named schema type of its own and appears only inline, as
''' the content of the DatosIdentificativosAsiento element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
    "s/aeat/adsi/lico/ws/v1/altas/alc/IESA1V1Ent.xsd")>  _
Public Class AsientoSA1TyPeDatosIdentificativosAsiento
    
    Private numReferenciaInternoField As String
    
    Private numAsientoPrevioField As String
    
    ''' <summary>
    ''' Both reference numbers are nillable, so leaving either one as Nothing still emits its
    ''' element with xsi:nil="true".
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
''' Carries the outcome of the asynchronous call: the reply objects together with the error,
''' cancellation flag and caller state kept by the base class.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class IESA1V1CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    ''' <summary>
    ''' Friend, so only code in this assembly builds it, passing the array of objects the completed
    ''' call returned.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As IESA1V1SalType
        Get
            ' Throws first if the call failed or was cancelled, so a failed call never reaches the
            ' array read below.
            Me.RaiseExceptionIfNecessary
            ' Only the first array element is used. A Nothing element yields Nothing, and an
            ' object of another type raises InvalidCastException.
            Return CType(Me.results(0),IESA1V1SalType)
        End Get
    End Property
End Class

''' <summary>
''' Signature a completion handler must match to receive the reply through e.Result.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922")>  _
Public Delegate Sub IESA1V1CompletedEventHandler(ByVal sender As Object, ByVal e As IESA1V1CompletedEventArgs)
