' Carries the outcome of an asynchronous ListaDecV4 call to the handlers of its completion event,
' whose signature is fixed by the delegate below. The results array stored at construction is read
' back through Result.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class ListaDecV4CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As declaracionType()
        Get
            ' This throws if the call failed or was cancelled, so Result never returns data from
            ' an unsuccessful call.
            Me.RaiseExceptionIfNecessary
            ' Only the first element is read and cast to a declaracionType array; a null or empty
            ' results array throws here.
            Return CType(Me.results(0),declaracionType())
        End Get
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
Public Delegate Sub ListaDecV4CompletedEventHandler(ByVal sender As Object, ByVal e As ListaDecV4CompletedEventArgs)
