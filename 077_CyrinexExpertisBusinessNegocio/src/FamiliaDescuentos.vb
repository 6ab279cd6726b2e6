''' <summary>
''' The discounts of the items of a family (tbFamiliaDescuentos: IDTipo, IDFamilia, Dto1 to Dto3; 004
''' Articulos: FrmFamiliaDescuento, opened from a family of MntoTipoArticulos).
''' </summary>
Public Class FamiliaDescuentos
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbFamiliaDescuentos"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
