' Wraps the result of an asynchronous IESH2V1 call for its completion handler. The base class
' keeps the error, the cancel flag and the user state. Result gives back the first slot of the
' results array, typed as IESH2V1SalType.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Namespace ImpuestosHidrocarburosConsulta.araba

    <Diagnostics.DebuggerStepThrough(), CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"), System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class IESH2V1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As araba.IESH2V1SalType
            Get
                ' The base class throws here if the call failed or was cancelled, so Result can
                ' only be read after a successful call.
                Me.RaiseExceptionIfNecessary()
                ' Only slot 0 is read, so whoever builds this object must put the response object
                ' first in the results array.
                Return CType(Me.results(0), araba.IESH2V1SalType)
            End Get
        End Property
    End Class

End Namespace
