Option Compare Text

''' <summary>
''' Business entity over tbOfertaEspecificacion, the specifications of a purchase offer: each row
''' (keyed by its autonumeric IDLineaOferta) gives a description and a value for the offer IDOferta.
''' The offer process copies them from the request line or the article's template
''' (ProcesoOfertaCompra.AñadirEspecificaciones) and deletes them when the offer's article changes
''' (OfertaCabecera.ActualizarEspecificaciones).
''' </summary>
Public Class OfertaEspecificacion
    Inherits BusinessHelper

    Private Const cnEntidad As String = "tbOfertaEspecificacion"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

End Class
