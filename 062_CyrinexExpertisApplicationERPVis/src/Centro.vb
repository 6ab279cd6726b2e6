''' <summary>
''' Wraps a DataRow as a timeline resource row and keeps it, so that Programable and MovingItem can
''' read further columns.
''' </summary>
Public Class Centro
    Inherits Resources.Row

    Public mrwCtr As DataRow

    Public Sub New(ByVal rwCtr As DataRow, ByVal Color As Color)
        ' Appending String.Empty turns a DBNull description into an empty string.
        MyBase.New(rwCtr("IDCentro"), rwCtr("DescCentro") & String.Empty, Color, CBool(rwCtr("ProgVisible")))
        mrwCtr = rwCtr
    End Sub

    Public ReadOnly Property Programable() As Boolean
        Get
            Return If(mrwCtr("Programable") OrElse mrwCtr("Critico"), True, False)
        End Get
    End Property

    Public Overrides Sub MovingItem(ByVal newstartdate As Date, ByVal objItem As TimeLine.Item)
        ' Recomputes the item's end from its new start, using this resource's lapses and the row's
        ' FactorAfectaTP flag.
        OPT.CalcularFechaFinDesdeInicio(objItem, newstartdate, Me.Lapses, CBool(mrwCtr("FactorAfectaTP")))
    End Sub
End Class
