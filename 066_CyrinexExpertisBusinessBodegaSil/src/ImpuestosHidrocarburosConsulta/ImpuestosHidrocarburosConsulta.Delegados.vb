Option Strict Off
Option Explicit On

' Types of the SILICIE web-service contract (ImpuestosHidrocarburosConsulta) that the proxies and the program's classes of this
' namespace use; taken from the web-reference copies of the same contract in the SILICIE service parts.
Namespace ImpuestosHidrocarburosConsulta

    ' IESH2V1CompletedEventHandler: from 164_CyrinexExpertisBusinessBodegaSil/src/Reference.2.vb
''' <summary>
''' Handler signature for the completion event of the asynchronous IESH2V1 call; sender is the
''' object that raised it.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922")>  _
Public Delegate Sub IESH2V1CompletedEventHandler(ByVal sender As Object, ByVal e As IESH2V1CompletedEventArgs)

End Namespace
