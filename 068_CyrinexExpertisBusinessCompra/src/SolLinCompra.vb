' Wraps a source DataRow, taking IDLineaOrigen from IDOrigen only when that column exists,
' otherwise leaving 0.
Imports Cyrinex.Expertis.Engine.Global

Public Class SolLinCompra
    Public IDLineaOrigen As Integer
    Public QSolicitada As Double
    Public RowOrigen As DataRow
    Public Sub New()

    End Sub

    Public Sub New(ByVal oRow As DataRow)
        If oRow.Table.Columns.Contains("IDOrigen") Then IDLineaOrigen = oRow("IDOrigen")
        RowOrigen = oRow
    End Sub

End Class
