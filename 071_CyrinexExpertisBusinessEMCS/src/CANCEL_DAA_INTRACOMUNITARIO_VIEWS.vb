' Exposes one shared string naming the source of intracommunity cancellation data.
Option Compare Text
Option Explicit On
Option Strict On

Public Module CANCEL_DAA_INTRACOMUNITARIO_VIEWS
    Public DatosCancelacion As String = "vEmcsF3IntracomunitarioCancelacion"


End Module
