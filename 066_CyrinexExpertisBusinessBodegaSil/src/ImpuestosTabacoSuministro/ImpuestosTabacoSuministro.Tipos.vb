Option Strict Off
Option Explicit On

' Types of the SILICIE web-service contract (ImpuestosTabacoSuministro) that the proxies and the program's classes of this
' namespace use; taken from the web-reference copies of the same contract in the SILICIE service parts.
Namespace ImpuestosTabacoSuministro

    ' AsientoST1TyPe: from 193_CyrinexExpertisBusinessBodegaSil/src/Reference.vb
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/a"& _ 
    "dsi/lico/ws/v1/altas/tab/IEST1V1Ent.xsd")>  _
Partial Public Class AsientoST1TyPe
    
    ''' <summary>
    ''' Each child element is written only when its property is not Nothing. The serializer
    ''' writes these in the order the properties are declared, so reordering them changes the
    ''' element sequence sent to the service.
    ''' </summary>
    Private datosIdentificativosAsientoField As AsientoST1TyPeDatosIdentificativosAsiento
    
    Private datosFechaField As DatosFechaType
    
    Private datosMovimientoField As DatosMovimientoType
    
    Private datosOpeTransformacionField As DatosOpeTransformacionType
    
    Private datosJustificanteField As DatosJustificanteType
    
    Private datosOrigenDestinoField As DatosOrigenDestinoType
    
    Private datosRepercusionField As DatosRepercusionType
    
    Private datosProductoField As DatosProductoTabacoType
    
    Private observacionesField As String
    
    ''' <summary>
    ''' Its type is anonymous in the entry schema. It maps to the nested element by name only,
    ''' under the IEST1V1Ent namespace declared on that class.
    ''' </summary>
    Public Property DatosIdentificativosAsiento() As AsientoST1TyPeDatosIdentificativosAsiento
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
    
    Public Property DatosProducto() As DatosProductoTabacoType
        Get
            Return Me.datosProductoField
        End Get
        Set
            Me.datosProductoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Nillable. An entry with no remarks still carries an Observaciones element marked nil,
    ''' while an empty string sends an empty element.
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

    ' AsientoST1TyPeDatosIdentificativosAsiento: from 193_CyrinexExpertisBusinessBodegaSil/src/Reference.vb
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduan"& _ 
    "as/es/aeat/adsi/lico/ws/v1/altas/tab/IEST1V1Ent.xsd")>  _
Partial Public Class AsientoST1TyPeDatosIdentificativosAsiento
    
    Private numReferenciaInternoField As String
    
    Private numAsientoPrevioField As String
    
    ''' <summary>
    ''' Nillable. Nothing is written as xsi:nil, so the element is present in every entry even
    ''' without an internal reference.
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
    ''' Nillable. Leaving this as Nothing still emits the element, marked nil.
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

    ' IEST1V1Sal: from 193_CyrinexExpertisBusinessBodegaSil/src/Reference.vb
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/a"& _ 
    "dsi/lico/ws/v1/altas/tab/IEST1V1Sal.xsd")>  _
Partial Public Class IEST1V1Sal
    
    ''' <summary>
    ''' Nothing when the reply carries no header element. Callers should check it before reading
    ''' DatosPresentacion.
    ''' </summary>
    Private cabeceraField As CabeceraMensajeTypeResponse
    
    ''' <summary>
    ''' Filled from the Cuerpo wrapper element. See the Cuerpo property for how an absent
    ''' wrapper differs from an empty one.
    ''' </summary>
    Private cuerpoField() As AsientoRespuestaST1TyPe
    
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
    ''' The array is wrapped in a Cuerpo element with one Asiento child per item. IsNullable
    ''' False means null entries are written as nothing, not as nil elements. If Cuerpo is
    ''' absent from the reply, this property stays Nothing rather than becoming an empty array.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayItemAttribute("Asiento", IsNullable:=false)>  _
    Public Property Cuerpo() As AsientoRespuestaST1TyPe()
        Get
            Return Me.cuerpoField
        End Get
        Set
            Me.cuerpoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Serialized as an attribute of the root element, not as a child. Nothing omits the
    ''' attribute.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Id() As String
        Get
            Return Me.idField
        End Get
        Set
            Me.idField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Also an attribute of the root element. Nothing omits it.
    ''' </summary>
    <System.Xml.Serialization.XmlAttributeAttribute()>  _
    Public Property Test() As String
        Get
            Return Me.testField
        End Get
        Set
            Me.testField = value
        End Set
    End Property
End Class

    ' IEST1V1SalType: from 193_CyrinexExpertisBusinessBodegaSil/src/Reference.vb
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/a"& _ 
    "dsi/lico/ws/v1/altas/tab/IEST1V1.wsdl")>  _
Partial Public Class IEST1V1SalType
    
    ''' <summary>
    ''' Holds one of two reply shapes, chosen by the element name the service returns. An
    ''' ErrorSalida element becomes a MensajeError and an IEST1V1Sal element becomes an
    ''' IEST1V1Sal. Callers must test the runtime type before casting, because a rejected
    ''' submission still deserializes without an exception.
    ''' </summary>
    Private itemField As Object
    
    ''' <summary>
    ''' The two element names must stay distinct, each with its own namespace. The serializer
    ''' picks the target type by name plus namespace, so a mismatch leaves Item as Nothing
    ''' instead of raising an error.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("ErrorSalida", GetType(MensajeError), [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/a"& _ 
        "dsi/lico/ws/v1/comun/Error.xsd", IsNullable:=false),  _
     System.Xml.Serialization.XmlElementAttribute("IEST1V1Sal", GetType(IEST1V1Sal), [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/"& _
        "es/aeat/adsi/lico/ws/v1/altas/tab/IEST1V1Sal.xsd", IsNullable:=false)>  _
    Public Property Item() As Object
        Get
            Return Me.itemField
        End Get
        Set
            Me.itemField = value
        End Set
    End Property
End Class

    ' IEST1V1CompletedEventArgs: from 193_CyrinexExpertisBusinessBodegaSil/src/Reference.vb
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class IEST1V1CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Stored as passed. Only the first slot is read, by Result.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Friend, so only code in this assembly can create these arguments; consumers receive them
    ''' through IEST1V1CompletedEventHandler.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As IEST1V1SalType
        Get
            ' If the asynchronous call failed, this rethrows its error wrapped in a
            ' TargetInvocationException. If the call was cancelled, it throws an
            ' InvalidOperationException. Reading Result is therefore only safe in the success
            ' path, after checking Error and Cancelled.
            Me.RaiseExceptionIfNecessary
            ' The results array is expected to hold exactly one element, the reply object.
            ' Under Option Strict Off this CType is a runtime cast and fails with an
            ' InvalidCastException if the slot holds another type.
            Return CType(Me.results(0),IEST1V1SalType)
        End Get
    End Property
End Class

    ' IEST1V1CompletedEventHandler: from 193_CyrinexExpertisBusinessBodegaSil/src/Reference.vb
''' <summary>
''' Signature for the completion event. The e parameter carries Result, Error and Cancelled for
''' one asynchronous call.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
Public Delegate Sub IEST1V1CompletedEventHandler(ByVal sender As Object, ByVal e As IEST1V1CompletedEventArgs)

    ' DatosPresentacionType: from 193_CyrinexExpertisBusinessBodegaSil/src/Reference.vb
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/a"& _ 
    "dsi/lico/ws/v1/comun/Cabeceras.xsd")>  _
Partial Public Class DatosPresentacionType
    
    ''' <summary>
    ''' Date is a value type, so an absent element cannot be told apart from the default value.
    ''' </summary>
    Private fechaPresentacionField As Date
    
    Private cSVField As String
    
    ''' <summary>
    ''' Its class is an anonymous schema type in the Cabeceras namespace. Renaming the property
    ''' changes the element name and breaks reading the reply.
    ''' </summary>
    Private datosPresentadorSolicitudField As DatosPresentacionTypeDatosPresentadorSolicitud
    
    ''' <summary>
    ''' No DataType is given, so this maps as xs:dateTime. A reply that omits it leaves
    ''' Date.MinValue, not Nothing.
    ''' </summary>
    Public Property FechaPresentacion() As Date
        Get
            Return Me.fechaPresentacionField
        End Get
        Set
            Me.fechaPresentacionField = value
        End Set
    End Property
    
    Public Property CSV() As String
        Get
            Return Me.cSVField
        End Get
        Set
            Me.cSVField = value
        End Set
    End Property
    
    Public Property DatosPresentadorSolicitud() As DatosPresentacionTypeDatosPresentadorSolicitud
        Get
            Return Me.datosPresentadorSolicitudField
        End Get
        Set
            Me.datosPresentadorSolicitudField = value
        End Set
    End Property
End Class

    ' DatosPresentacionTypeDatosPresentadorSolicitud: from 193_CyrinexExpertisBusinessBodegaSil/src/Reference.vb
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas"& _
    "/es/aeat/adsi/lico/ws/v1/comun/Cabeceras.xsd")>  _
Partial Public Class DatosPresentacionTypeDatosPresentadorSolicitud
    
    Private nIFPrField As String
    
    Private razonSocialPrField As String
    
    Public Property NIFPr() As String
        Get
            Return Me.nIFPrField
        End Get
        Set
            Me.nIFPrField = value
        End Set
    End Property
    
    Public Property RazonSocialPr() As String
        Get
            Return Me.razonSocialPrField
        End Get
        Set
            Me.razonSocialPrField = value
        End Set
    End Property
End Class

    ' CabeceraMensajeTypeResponse: from 193_CyrinexExpertisBusinessBodegaSil/src/Reference.vb
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/a"& _ 
    "dsi/lico/ws/v1/comun/Cabeceras.xsd")>  _
Partial Public Class CabeceraMensajeTypeResponse
    
    Private identificadorMensajeField As String
    
    Private datosEstablecimientoField As DatosEstablecimientoType
    
    Private datosPresentacionField As DatosPresentacionType
    
    ''' <summary>
    ''' Nillable. On read, a nil element and a missing element both leave this as Nothing.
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

End Namespace
