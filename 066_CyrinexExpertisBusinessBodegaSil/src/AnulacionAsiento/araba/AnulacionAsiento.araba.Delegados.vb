Option Strict Off
Option Explicit On

Namespace AnulacionAsiento.araba

    ' Completion event of the proxy's asynchronous call IESX4V1Async: the web-reference copies of this contract
    ' declare the same handler for the other namespaces of the SILICIE service parts.
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922")>  _
    Public Delegate Sub IESX4V1CompletedEventHandler(ByVal sender As Object, ByVal e As IESX4V1CompletedEventArgs)

End Namespace
