' Describes one report column: its kind, position, label and date range. The parameterised
' constructor sets only the prior-year flag.
Imports Cyrinex.Expertis.Business.BusinessEnum

<Serializable()> _
Public Class ColumnasInfo
    Public Columna As enumbpTipoColumna
    Public Posicion As Integer
    Public Etiqueta As String
    Public FechaDesde As Date
    Public FechaHasta As Date
    Public ColumnaAñoAnterior As Boolean

    Public Sub New()
    End Sub

    Public Sub New(ByVal ColumnaAñoAnterior As Boolean)
        Me.ColumnaAñoAnterior = ColumnaAñoAnterior
    End Sub

End Class
