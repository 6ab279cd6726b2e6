' Holds eight view names, each prefixed vEmcsInterno, as public module-level strings shared across
' the program.
#Region "Option Definitions"
Option Strict On
Option Explicit On
#End Region

Public Module DAA_INTERNO_VIEWS
    ''' <summary>
    ''' These are plain fields rather than constants, so any code can reassign them and every later
    ''' reader sees the new name.
    ''' </summary>
    Public Cabecera As String = "vEmcsInternoCabecera"
    Public Lineas As String = "vEmcsInternoLinea"
    Public EmpaquetadoExterno As String = "vEmcsInternoEmpaquetadoExterno"
    Public EmpaquetadoInterno As String = "vEmcsInternoEmpaquetadoInterno"
    Public DatosComplementarios As String = "vEmcsInternoDatosComplementarios"
    Public Operaciones As String = "vEmcsInternoOperacion"
    Public Documentos As String = "vEmcsInternoDocumento"
    Public Transporte As String = "vEmcsInternoTransporte"
End Module
