Option Compare Text

''' <summary>
''' Business entity over tbPlantilla, the specification template of an article: one row per
''' specification (IDPlantilla) that a request or offer line of the article IDArticulo takes, with
''' its Descripcion (ProcesoSolicitudCompra.AsignarEspecificaciones,
''' ProcesoOfertaCompra.GetEspecificacionesArticulo).
''' </summary>
Public Class Plantilla
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbPlantilla"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

End Class
