''' <summary>The financial methods of each own bank (tbBancoPropioFormFinanc: how its instalments and their split are worked out), kept by 145's MntoFormFinanc through vFrmBancoPropioFormulasFinancieras.</summary>
Public Class BancoPropioFormFinanc
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbBancoPropioFormFinanc"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
