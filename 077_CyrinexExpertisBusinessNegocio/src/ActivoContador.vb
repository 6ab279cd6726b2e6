''' <summary>
''' The usage counters of an asset (tbActivoContador: IDActivoContador, IDActivo, IDContadorPrev):
''' the preventive counters whose readings belong to that asset.
''' </summary>
Partial Public Class ActivoContador
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbActivoContador"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
