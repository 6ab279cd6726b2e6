''' <summary>
''' MyComparer sorts MyItems latest EndDate first, because it compares y against x. MyOFComparer
''' sorts O_F or Pedido objects by the end of their last OP, earliest first.
''' </summary>
Public Class MyComparer
    Implements IComparer

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        Compare = (CType(y, MyItem)).EndDate.CompareTo((CType(x, MyItem)).EndDate)
    End Function
End Class

Public Class MyOFComparer
    Implements IComparer

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        ' The type of x picks the branch, so both arguments must be the same kind; any other type
        ' returns 0.
        If TypeOf x Is O_F Then
            Return (CType(x, O_F).LastOp.EndDate).CompareTo((CType(y, O_F).LastOp.EndDate))
        ElseIf TypeOf x Is Pedido Then
            Return (CType(x, Pedido).LastOp.EndDate).CompareTo((CType(y, Pedido).LastOp.EndDate))
        End If
    End Function
End Class
