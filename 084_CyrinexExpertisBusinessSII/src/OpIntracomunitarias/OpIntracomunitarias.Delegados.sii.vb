Option Strict Off
Option Explicit On

' Completion handlers of the asynchronous calls of this namespace's SOAP proxy (siiService).
Namespace OpIntracomunitarias

    Public Delegate Sub SuministroLRDetOperacionIntracomunitariaCompletedEventHandler(ByVal sender As Object, ByVal e As SuministroLRDetOperacionIntracomunitariaCompletedEventArgs)

    Public Delegate Sub AnulacionLRDetOperacionIntracomunitariaCompletedEventHandler(ByVal sender As Object, ByVal e As AnulacionLRDetOperacionIntracomunitariaCompletedEventArgs)

    Public Delegate Sub ConsultaLRDetOperacionIntracomunitariaCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultaLRDetOperacionIntracomunitariaCompletedEventArgs)

End Namespace
