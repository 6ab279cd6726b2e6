' The values of the five characteristics of an item (tbCaracteristicaArticulo1 to 5: IDCaracteristicaN,
' DescCaracteristicaN); an item names its values in IDCaracteristicaArticulo1 to 5 (004 Articulos:
' MntoArticuloCaracteristicas keeps them, frmGenArticulosCaracts generates items from them).

Public Class CaracteristicaArticulo1
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbCaracteristicaArticulo1"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class CaracteristicaArticulo2
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbCaracteristicaArticulo2"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class CaracteristicaArticulo3
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbCaracteristicaArticulo3"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class CaracteristicaArticulo4
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbCaracteristicaArticulo4"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class

Public Class CaracteristicaArticulo5
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbCaracteristicaArticulo5"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
