' Carries the outcome of an asynchronous IESA2V1 call. The Friend constructor stores the raw
' results array, and Result unwraps its first element as IESA2V1SalType.
Namespace ImpuestosAlcoholConsulta
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class IESA2V1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As IESA2V1SalType
            Get
                ' Throws first if the call failed or was cancelled, so results(0) is read only
                ' after a successful completion.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), IESA2V1SalType)
            End Get
        End Property
    End Class
End Namespace
