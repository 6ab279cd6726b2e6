''' <summary>
''' The locations of a warehouse (tbAlmacenUbicacion: IDAlmacen, IDUbicacion, DescUbicacion and
''' Predeterminada, the one where stock goes when nothing else names a location). The warehouse
''' terminal (122 ControlAlm) places a count in the warehouse's default location; the work order and
''' maintenance screens pick locations through it.
''' </summary>
Public Class AlmacenUbicacion
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbAlmacenUbicacion"
    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub
End Class
