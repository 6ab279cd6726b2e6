' Carries the outcome of two asynchronous SOAP calls to their completion handlers. Each class
' keeps the raw results array given to its Friend constructor, and passes the error, cancelled
' flag and caller state to the base class. Its Result property checks for failure or cancellation
' before casting the first element to the matching response type.
Option Compare Text
Option Strict On
Option Explicit On

Imports System.Xml.Serialization
Imports System

Namespace BienesInversion

<System.Diagnostics.DebuggerStepThrough(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class AnulacionLRBienesInversionCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As RespuestaLRBajaBienesInversionType
        Get
            ' Throws when the call failed, wrapping the stored exception, and also throws when the
            ' call was cancelled, so reading Result never returns a value from a failed call.
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RespuestaLRBajaBienesInversionType)
        End Get
    End Property
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class ConsultaLRBienesInversionCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As RespuestaConsultaLRBienesInversionType
        Get
            Me.RaiseExceptionIfNecessary
            Return CType(Me.results(0),RespuestaConsultaLRBienesInversionType)
        End Get
    End Property
End Class
End Namespace
