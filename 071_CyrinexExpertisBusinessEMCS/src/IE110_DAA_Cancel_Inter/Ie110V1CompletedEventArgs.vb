' Carries the outcome of an asynchronous IE110 cancellation call: the raw results array from the
' SOAP layer plus error, cancellation flag and user state, with typed accessors over its first two
' entries.
Imports Cyrinex.Expertis.Business.EMCS.IE110_DAA_Cancel_Inter

Namespace IE110_DAA_Cancel_Inter
    
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Ie110V1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As IE110Tipo1
            Get
                ' Throws instead of returning when the call failed or was cancelled, so check
                ' Error and Cancelled first.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),IE110Tipo1)
            End Get
        End Property
        
        ''' <summary>
        ''' The second results entry is read as an IE104Tipo alongside the main result.
        ''' </summary>
        Public ReadOnly Property IE104() As IE104Tipo
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),IE104Tipo)
            End Get
        End Property
    End Class
    
End Namespace
