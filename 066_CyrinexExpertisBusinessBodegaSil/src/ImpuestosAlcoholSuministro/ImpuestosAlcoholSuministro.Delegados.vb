Option Strict Off
Option Explicit On

' Types of the SILICIE web-service contract (ImpuestosAlcoholSuministro) that the proxies and the program's classes of this
' namespace use; taken from the web-reference copies of the same contract in the SILICIE service parts.
Namespace ImpuestosAlcoholSuministro

    ' IESA1V1CompletedEventHandler: from 101_CyrinexExpertisBusinessBodegaSil/src/Reference.vb
''' <summary>
''' Handlers receive the arguments above and read Result, which rethrows any failure of the
''' call.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922")>  _
Public Delegate Sub IESA1V1CompletedEventHandler(ByVal sender As Object, ByVal e As IESA1V1CompletedEventArgs)

End Namespace
