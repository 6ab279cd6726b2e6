' Exposes the names of the header and line views as two public strings for shared use.
Option Compare Text
Option Strict On
Option Explicit On

Public Module PERDIDAS_EXCESOS_DAA_INTRACOMUNITARIO_VIEWS

    Public Cabecera As String = "vEmcsF3IntracomunitarioPerdidasExcesos"
    Public Lineas As String = "vEmcsF3IntracomunitarioPerdidasExcesosLinea"

End Module
