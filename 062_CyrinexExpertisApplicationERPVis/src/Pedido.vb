''' <summary>
''' An order line that owns its OP chain through FirstOP. It sorts and enumerates like O_F, but ties
''' are broken by FechaEntrega. FechaFin starts out equal to the delivery date. FechaFinProg is the
''' latest item end in the last OP, found by walking the chain on each call.
''' </summary>
Public Class Pedido
    Implements IComparable
    Implements IEnumerable
    Public IDLineaPedido As Integer
    Public FirstOP As OP
    Public Prioridad As Integer
    Public FechaEntrega As Date
    Public FechaInicio As Date
    Public FechaFin As Date

    Public Sub New(ByVal oIDLineaPedido As Integer, ByVal oPrioridad As Integer, ByVal oFechaEntrega As Date)
        Prioridad = oPrioridad
        FechaEntrega = oFechaEntrega
        FechaFin = FechaEntrega
        IDLineaPedido = oIDLineaPedido
    End Sub

    ''' <summary>
    ''' With priorities 1 and 3, this returns 3 - 1 = 2 for the first line, so it sorts after the
    ''' other.
    ''' </summary>
    Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
        Dim c As Pedido = DirectCast(obj, Pedido)
        If Me.Prioridad = c.Prioridad Then
            Return Me.FechaEntrega.CompareTo(c.FechaEntrega)
        Else
            Return c.Prioridad - Me.Prioridad
        End If
    End Function

    Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        Return New OPEnumerator(Me)
    End Function

    ReadOnly Property LastOp() As OP
        Get
            LastOp = Me.FirstOP
            Do Until LastOp.NextOp Is Nothing
                LastOp = LastOp.NextOp
            Loop
        End Get
    End Property

    Public ReadOnly Property IdArticulo() As String
        Get
            Return FirstOP.MyItems(0).mRw(MyItem.colIDArticulo)
        End Get
    End Property
    Public ReadOnly Property QFabricar() As Double
        Get
            Return FirstOP.MyItems(0).mRw(MyItem.colQFabricar)
        End Get
    End Property
    Public ReadOnly Property FechaFinProg() As Date
        Get
            Return LastOp.EndDate
        End Get
    End Property
End Class
