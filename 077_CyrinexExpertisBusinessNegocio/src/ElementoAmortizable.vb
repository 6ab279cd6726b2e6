''' <summary>Fixed assets (tbMaestroElementoAmortizable): the elements depreciated and their disposal.</summary>
Public Class ElementoAmortizable
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbMaestroElementoAmortizable"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

''' <summary>The depreciation runs of the fixed assets (tbAmortizacionRegistro), one row per element and run.</summary>
Public Class AmortizacionRegistro
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbAmortizacionRegistro"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

''' <summary>The revaluations of the fixed assets (tbElementoRevalorizacion).</summary>
Public Class ElementoRevalorizacion
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbElementoRevalorizacion"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
