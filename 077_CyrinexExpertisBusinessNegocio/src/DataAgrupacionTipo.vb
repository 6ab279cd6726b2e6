' Bundles a DataTable with an integer grouping kind, meant to hold an Agrupaciones value though
' any integer is accepted, as one serializable object.
Option Compare Text

<Serializable()> _
Public Class DataAgrupacionTipo

    Public Enum Agrupaciones
        FechaEntrega
        FechaTopeRespCantidadMarca
        CantidadMarca
        CantidadMarcaFecha
    End Enum

    Public Datos As DataTable
    Public TipoAgrupacion As Integer

    Public Sub New(ByVal Datos As DataTable, ByVal TipoAgrupacion As Integer)
        Me.Datos = Datos
        Me.TipoAgrupacion = TipoAgrupacion
    End Sub


End Class
