' Carries the outcome of an asynchronous IESH1V1 call to its completion handler. It keeps the raw
' result array alongside the error, cancellation flag and user state held by the base class.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ImpuestosHidrocarburosSuministro.araba

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class IESH1V1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As IESH1V1SalType
            Get
                ' Throws when the call failed or was cancelled, so results(0) is only read after
                ' success. A first item of any type other than IESH1V1SalType makes the cast
                ' throw.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0),IESH1V1SalType)
            End Get
        End Property
    End Class

End Namespace
