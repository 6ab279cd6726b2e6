Option Strict Off
Option Explicit On

' Types of the SILICIE web-service contract (AnulacionAsiento) that the proxies and the program's classes of this
' namespace use; taken from the web-reference copies of the same contract in the SILICIE service parts.
Namespace AnulacionAsiento

    ' IESX4V1CompletedEventHandler: from 217_Cyrinex/src/Expertis/Business/BodegaSilicie/AnulacionAsiento/Reference.vb
    ''' <summary>
    ''' Handler signature for the completion event of the asynchronous call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922")>  _
    Public Delegate Sub IESX4V1CompletedEventHandler(ByVal sender As Object, ByVal e As IESX4V1CompletedEventArgs)

End Namespace
