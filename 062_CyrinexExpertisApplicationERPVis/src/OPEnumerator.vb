''' <summary>
''' Walks the OPs of an O_F or Pedido from FirstOP along NextOp. The first MoveNext finds no current
''' OP and calls Reset to load FirstOP. Later calls step to NextOp until it is Nothing.
''' </summary>
Public Class OPEnumerator
    Implements System.Collections.IEnumerator

    Private mOF As O_F
    Private mPedido As Pedido
    Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
        ' Once the walk is past the end, mCurrent is Nothing again, so a further MoveNext starts
        ' over from FirstOP.
        If mCurrent Is Nothing Then
            Me.Reset()
        Else
            mCurrent = mCurrent.NextOp
        End If
        Return Not mCurrent Is Nothing
    End Function

    Public Sub Reset() Implements IEnumerator.Reset
        If Not mOF Is Nothing Then
            mCurrent = mOF.FirstOP
        End If
        If Not mPedido Is Nothing Then
            mCurrent = mPedido.FirstOP
        End If
    End Sub

    Public Sub New(ByVal [OF] As O_F)
        mOF = [OF]
    End Sub

    Public Sub New(ByVal Pedido As Pedido)
        mPedido = Pedido
    End Sub

    Private mCurrent As OP

    Public ReadOnly Property Current() As Object Implements IEnumerator.Current
        Get
            Return mCurrent
        End Get
    End Property

End Class
