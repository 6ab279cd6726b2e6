' Hands the outcome of an asynchronous IEST1V1 call to its completion handler, and is compiled
' only when CATALOGO_DEBUG is undefined. The base class keeps the error, the cancel flag and the
' user state, while Result returns the first slot of the stored results array, cast to
' IEST1V1SalType.
#If Not CATALOGO_DEBUG Then
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports System.Web.Services.Description
Imports Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosTabacoSuministro.araba

Namespace ImpuestosTabacoSuministro.araba

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class IEST1V1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Reply values in call order; Result reads only index 0.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As IEST1V1SalType
            Get
                ' Throws instead of returning when Error is set or Cancelled is True, so a handler
                ' should test those two first.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), IEST1V1SalType)
            End Get
        End Property
    End Class

End Namespace

#End If
