' Defines the XML-serializable message root that carries a cobros header, plus two event-argument
' classes for asynchronous submit and query calls. Each event-argument class keeps the raw result
' array it is handed when the call completes. Its Result property first rethrows any recorded
' failure or cancellation, then casts element 0 to the typed response. The message class exposes
' only the header; the records belong to classes derived from it.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CobrosEmitidos.bizkaia
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class SuministroInformacionCobrosPagos
        
        ''' <summary>
        ''' Stays Nothing until a caller sets it, and while it is Nothing the serializer writes no
        ''' header element.
        ''' </summary>
        Private cabeceraField As CabeceraSiiCobrosPagos
        
        '''<remarks/>
        Public Property Cabecera() As CabeceraSiiCobrosPagos
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class SuministroLRCobrosEmitidasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Kept exactly as handed in at completion; Result reads only index 0, so the response
        ''' object must sit at that position.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RespuestaLRCobrosEmitidasType
            Get
                ' After a failed or cancelled call, reading Result throws here instead of
                ' returning a value, so handlers should check Error and Cancelled before touching
                ' it.
                Me.RaiseExceptionIfNecessary
                ' The cast throws if element 0 holds an object of another type.
                Return CType(Me.results(0),RespuestaLRCobrosEmitidasType)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class ConsultaLRCobrosEmitidasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RespuestaConsultaCobrosType
            Get
                ' Same guard as the submit result: an error or cancellation recorded at completion
                ' is thrown on read.
                Me.RaiseExceptionIfNecessary
                ' Only the first element is returned, as the query reply is a single response
                ' object.
                Return CType(Me.results(0),RespuestaConsultaCobrosType)
            End Get
        End Property
    End Class
End Namespace
