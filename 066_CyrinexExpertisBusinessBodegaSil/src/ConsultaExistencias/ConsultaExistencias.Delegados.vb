Option Strict Off
Option Explicit On

Namespace ConsultaExistencias

    ' Completion event of the proxy's asynchronous call IESX3V1Async: the web-reference copies of this contract
    ' declare the same handler for the other namespaces of the SILICIE service parts.
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922")>  _
    Public Delegate Sub IESX3V1CompletedEventHandler(ByVal sender As Object, ByVal e As IESX3V1CompletedEventArgs)

End Namespace
