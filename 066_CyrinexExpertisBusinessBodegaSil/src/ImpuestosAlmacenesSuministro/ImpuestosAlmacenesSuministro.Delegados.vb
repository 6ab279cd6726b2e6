Option Strict Off
Option Explicit On

' Types of the SILICIE web-service contract (ImpuestosAlmacenesSuministro) that the proxies and the program's classes of this
' namespace use; taken from the web-reference copies of the same contract in the SILICIE service parts.
Namespace ImpuestosAlmacenesSuministro

    ' IESM1V1CompletedEventHandler: from 212_Cyrinex/src/Expertis/Business/BodegaSilicie/ImpuestosAlmacenesSuministro/Reference.2.vb
    ''' <summary>
    ''' Signature of the handler for the completion event of the asynchronous IESM1V1 call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922")>  _
    Public Delegate Sub IESM1V1CompletedEventHandler(ByVal sender As Object, ByVal e As IESM1V1CompletedEventArgs)

End Namespace
