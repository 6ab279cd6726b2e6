Option Strict Off
Option Explicit On

' Completion handlers of the asynchronous calls of this namespace's SOAP proxy (siiService).
Namespace CobrosEmitidos

    Public Delegate Sub SuministroLRCobrosEmitidasCompletedEventHandler(ByVal sender As Object, ByVal e As SuministroLRCobrosEmitidasCompletedEventArgs)

    Public Delegate Sub ConsultaLRCobrosEmitidasCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaLRCobrosEmitidasCompletedEventArgs)

End Namespace
