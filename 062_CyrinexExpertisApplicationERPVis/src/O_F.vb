' A production order that owns its OP chain through FirstOP. CompareTo sorts by priority, and
' enumeration yields the OPs through OPEnumerator. AddOfAnterior records a preceding order and
' links that order's last item to this order's first item. The article, quantity and state are
' read from the first item's row.
Imports Cyrinex.Expertis.Business

Public Class O_F
    Implements IComparable
    Implements IEnumerable
    Public IDOrden As Integer
    Public FirstOP As OP
    Public Prioridad As Integer
    Public FechaInicio As Date
    Public FechaFin As Date
    Public FechaIniProg As Date
    Public FechaFinProg As Date
    Public OFSAnteriores(-1) As O_F
    Public OFOrigen As Integer

    Public Sub New(ByVal IDOrden As Integer, ByVal Prioridad As Integer, ByVal FechaInicio As Date, ByVal FechaFin As Date)
        Me.Prioridad = Prioridad
        If FechaInicio <> Nothing Then Me.FechaInicio = FechaInicio
        If FechaFin <> Nothing Then Me.FechaFin = FechaFin
        Me.IDOrden = IDOrden
    End Sub

    ''' <summary>
    ''' Higher Prioridad sorts first. With priorities 5 and 2, this returns 2 - 5 = -3 for the first
    ''' order, so it precedes; equal priorities fall back to the earlier FechaInicio.
    ''' </summary>
    Public Function CompareTo(ByVal obj As Object) As Integer Implements IComparable.CompareTo
        Dim c As O_F = DirectCast(obj, O_F)
        If Me.Prioridad = c.Prioridad Then
            Return Me.FechaInicio.CompareTo(c.FechaInicio)
        Else
            Return c.Prioridad - Me.Prioridad
        End If
    End Function

    Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        Return New OPEnumerator(Me)
    End Function

    ''' <summary>
    ''' Grows the array even when OFAnterior has no OPs, leaving the new slot Nothing. Otherwise it
    ''' walks to the predecessor's last OP, which needs this order's FirstOP to be set.
    ''' </summary>
    Public Sub AddOfAnterior(ByVal OFAnterior As O_F)

        ReDim Preserve OFSAnteriores(OFSAnteriores.Length)
        Dim strOPNext As OP = OFAnterior.FirstOP
        If Not strOPNext Is Nothing Then
            Do Until strOPNext.NextOp Is Nothing
                strOPNext = strOPNext.NextOp
            Loop
            strOPNext.MyItems(strOPNext.MyItems.Length - 1).NextItem = Me.FirstOP.MyItems(0)
            OFSAnteriores(OFSAnteriores.Length - 1) = OFAnterior
        End If
    End Sub

    ''' <summary>
    ''' Walks NextOp from FirstOP on each call, so FirstOP must be set.
    ''' </summary>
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

    Public ReadOnly Property Estado() As BusinessEnum.enumofEstado
        Get
            Return CType(FirstOP.MyItems(0).mRw(OPItem.colEstadoOF), BusinessEnum.enumofEstado)
        End Get
    End Property
End Class
