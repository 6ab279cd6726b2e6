''' <summary>
''' The packaging masters of the green-dot (Punto Verde) declaration, kept by 224's screens: product
''' types (tbEcoTipoProducto), materials (tbEcoTipoMaterial) and their submaterials
''' (tbEcoTipoSubMaterial, each under its material), package types (tbEcoTipoEnvase) and the
''' commercial/industrial class (tbEcoComerIndus). An item names one of each.
''' </summary>
Public Class EcoTipoProducto
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbEcoTipoProducto"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class EcoTipoMaterial
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbEcoTipoMaterial"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class EcoTipoSubMaterial
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbEcoTipoSubMaterial"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class EcoTipoEnvase
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbEcoTipoEnvase"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class EcoComerIndus
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbEcoComerIndus"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
