' Defines the cancellation reply message as plain classes that XmlSerializer maps to and from XML
' elements, each type bound to the XML namespace named on it. The root IE110Tipo holds a header
' (CabeceraTipo, in its own schema namespace) and a body (CuerpoTipo), which in turn holds
' CancelacionEadTipo with its attributes, document and cancellation parts. Every property is a
' bare getter and setter over a backing field, with no validation, so any part may be Nothing and
' any Date may hold its default. Ie110RcV1CompletedEventArgs carries the deserialized root to
' callers of the asynchronous call through its Result property.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Lornezo.Business.EMCS.IE110Rc_Cancel_Inter
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/d"& _ 
        "it/adu/adi0/emcs/sw/Ie110RcV1Sal.xsd")>  _
    Public Partial Class IE110Tipo
        
        ''' <summary>
        ''' Stays Nothing until assigned or read from XML; XmlSerializer omits a null reference
        ''' element on write, so a message with no header is produced silently rather than rejected.
        ''' </summary>
        Private cabeceraField As CabeceraTipo
        
        ''' <summary>
        ''' Same rule as the header: an unset body yields a root element with no body child.
        ''' </summary>
        Private cuerpoField As CuerpoTipo
        
        '''<remarks/>
        Public Property Cabecera() As CabeceraTipo
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Cuerpo() As CuerpoTipo
            Get
                Return Me.cuerpoField
            End Get
            Set
                Me.cuerpoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/d"& _ 
        "it/adu/adi0/emcs/sw/Ie110RcV1Sal.xsd")>  _
    Public Partial Class CuerpoTipo
        
        ''' <summary>
        ''' The only child of the body; callers reach the cancellation data through
        ''' Cuerpo.CancelacionEad and must check each level for Nothing, since nothing here creates
        ''' the nested objects.
        ''' </summary>
        Private cancelacionEadField As CancelacionEadTipo
        
        '''<remarks/>
        Public Property CancelacionEad() As CancelacionEadTipo
            Get
                Return Me.cancelacionEadField
            End Get
            Set
                Me.cancelacionEadField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/d"& _ 
        "it/adu/adi0/emcs/sw/Ie110RcV1Sal.xsd")>  _
    Public Partial Class CancelacionEadTipo
        
        ''' <summary>
        ''' Validation metadata for the reply; see AtributosTipo for the date and time split.
        ''' </summary>
        Private atributosField As AtributosTipo
        
        ''' <summary>
        ''' Holds the reference to the cancelled document; its contents are defined by
        ''' DocumentoTipo.
        ''' </summary>
        Private documentoField As DocumentoTipo
        
        ''' <summary>
        ''' Holds the cancellation details, defined by CancelacionTipo.
        ''' </summary>
        Private cancelacionField As CancelacionTipo
        
        '''<remarks/>
        Public Property Atributos() As AtributosTipo
            Get
                Return Me.atributosField
            End Get
            Set
                Me.atributosField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Documento() As DocumentoTipo
            Get
                Return Me.documentoField
            End Get
            Set
                Me.documentoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Cancelacion() As CancelacionTipo
            Get
                Return Me.cancelacionField
            End Get
            Set
                Me.cancelacionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/d"& _ 
        "it/adu/adi0/emcs/sw/Ie110RcV1Sal.xsd")>  _
    Public Partial Class AtributosTipo
        
        ''' <summary>
        ''' Date is a value type, so when the element is absent this stays at Date.MinValue and
        ''' cannot be told apart from a real value; with no matching Specified member the serializer
        ''' also always writes it.
        ''' </summary>
        Private fechaValidacionField As Date
        
        ''' <summary>
        ''' Serialized with the XML time type, so only the time of day travels in the XML; the
        ''' calendar date lives in FechaValidacion, and a caller needing one moment must combine the
        ''' two fields itself.
        ''' </summary>
        Private horaValidacionField As Date
        
        ''' <summary>
        ''' Mapped to the XML Schema token type; the property stores whatever string it is given and
        ''' does no whitespace handling of its own.
        ''' </summary>
        Private csvField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property FechaValidacion() As Date
            Get
                Return Me.fechaValidacionField
            End Get
            Set
                Me.fechaValidacionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="time")>  _
        Public Property HoraValidacion() As Date
            Get
                Return Me.horaValidacionField
            End Get
            Set
                Me.horaValidacionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property Csv() As String
            Get
                Return Me.csvField
            End Get
            Set
                Me.csvField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/d"& _ 
        "it/adu/adi0/emcs/sw/cab.xsd")>  _
    Partial Public Class CabeceraTipo
        
        ''' <summary>
        ''' All header strings are reference values: Nothing leaves the element out of the XML on
        ''' write, while an empty string still writes an empty element.
        ''' </summary>
        Private emisorMensajeField As String
        
        Private nombreEmisorField As String
        
        Private receptorMensajeField As String
        
        ''' <summary>
        ''' Same value-type rule as the validation date: an absent element reads back as
        ''' Date.MinValue.
        ''' </summary>
        Private fechaPreparacionField As Date
        
        ''' <summary>
        ''' Written with the XML time type, so only its time of day is kept; it pairs with
        ''' FechaPreparacion to give the full preparation moment.
        ''' </summary>
        Private horaPreparacionField As Date
        
        ''' <summary>
        ''' Identifies this message; nothing here generates or checks it, so uniqueness depends on
        ''' whoever sets it.
        ''' </summary>
        Private identificadorMensajeField As String
        
        ''' <summary>
        ''' Links this reply to another message by identifier; Nothing omits the element entirely.
        ''' </summary>
        Private identificadorRelacionadoField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property EmisorMensaje() As String
            Get
                Return Me.emisorMensajeField
            End Get
            Set
                Me.emisorMensajeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property NombreEmisor() As String
            Get
                Return Me.nombreEmisorField
            End Get
            Set
                Me.nombreEmisorField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property ReceptorMensaje() As String
            Get
                Return Me.receptorMensajeField
            End Get
            Set
                Me.receptorMensajeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property FechaPreparacion() As Date
            Get
                Return Me.fechaPreparacionField
            End Get
            Set
                Me.fechaPreparacionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="time")>  _
        Public Property HoraPreparacion() As Date
            Get
                Return Me.horaPreparacionField
            End Get
            Set
                Me.horaPreparacionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property IdentificadorMensaje() As String
            Get
                Return Me.identificadorMensajeField
            End Get
            Set
                Me.identificadorMensajeField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property IdentificadorRelacionado() As String
            Get
                Return Me.identificadorRelacionadoField
            End Get
            Set
                Me.identificadorRelacionadoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub Ie110RcV1CompletedEventHandler(ByVal sender As Object, ByVal e As Ie110RcV1CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Ie110RcV1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the values returned by the completed call, filled once in the constructor and only
        ''' read afterwards.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend so that only code in this assembly can build the arguments; exception and
        ''' cancelled go to the base class, which is what later lets Result refuse to hand back a
        ''' value from a failed or cancelled call.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As IE110Tipo
            Get
                ' AsyncCompletedEventArgs throws here when the call was cancelled or ended with an
                ' error, so handlers should test Cancelled and Error first or be ready for the
                ' exception when reading Result.
                Me.RaiseExceptionIfNecessary
                ' Only the first returned value is used and cast to the reply root; if the array
                ' is empty or holds another type, the index or the cast throws instead of
                ' returning Nothing.
                Return CType(Me.results(0),IE110Tipo)
            End Get
        End Property
    End Class
End Namespace
