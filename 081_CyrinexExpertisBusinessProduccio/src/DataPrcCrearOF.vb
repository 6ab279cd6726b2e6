''' <summary>
''' Serializable bag of two DataTables and a grouping flag, with no logic.
''' </summary>
<Serializable()> _
Public Class DataPrcCrearOF

    Public DtNuevaOF As DataTable
    Public DtNuevaOFOrigen As DataTable
    Public AgruparPorArticuloAlmacen As Boolean

End Class
