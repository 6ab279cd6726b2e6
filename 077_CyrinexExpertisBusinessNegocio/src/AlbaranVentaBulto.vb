''' <summary>
''' The packages of a sales delivery note line (tbAlbaranVentaBulto): each package (NEmbalaje) of the
''' line and the quantity it holds; its labels are printed one a package.
''' </summary>
Public Class AlbaranVentaBulto
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbAlbaranVentaBulto"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
