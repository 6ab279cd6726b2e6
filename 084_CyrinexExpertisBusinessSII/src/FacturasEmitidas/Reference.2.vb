' Delivers the outcome of two asynchronous query calls to the handlers of their Completed events.
' Each class keeps the raw result array it is given and exposes its first element, cast to the
' typed response, through Result. Reading Result first calls the base RaiseExceptionIfNecessary,
' which throws if the call failed or was cancelled, so handlers should check Error and Cancelled
' or be ready to catch.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FacturasEmitidas
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConsultaLRFactInformadasClienteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw result array from the completed call; only element zero is ever read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As RespuestaConsultaLRFactInformadasClienteType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RespuestaConsultaLRFactInformadasClienteType)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ConsultaLRFactInformadasAgrupadasClienteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' As in the other class, the error check runs before the cast, so no cast is tried on a
        ''' failed or cancelled call.
        ''' </summary>
        Public ReadOnly Property Result() As RespuestaConsultaLRFactInformadasAgrupadasClienteType
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RespuestaConsultaLRFactInformadasAgrupadasClienteType)
            End Get
        End Property
    End Class
    
End Namespace
