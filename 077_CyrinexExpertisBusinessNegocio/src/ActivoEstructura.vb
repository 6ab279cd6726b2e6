''' <summary>
''' The components of an asset (tbActivoEstructura: IDActivo, IDActivoComponente), the assets a work
''' order may name as the part of its asset that failed.
''' </summary>
Partial Public Class ActivoEstructura
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbActivoEstructura"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
