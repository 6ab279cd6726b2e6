''' <summary>
''' The customers' block set from 115's CIBloqueoCltes for many customers at once: blocked by an
''' operator (IDOperarioBloqueo), or unblocked, which also drops what was recorded of the block
''' (its operator and text).
''' </summary>
Partial Public Class Cliente

    ''' <summary>The customers (IDClientes), block or unblock (Bloquear) and, blocking, the operator responsible.</summary>
    <Serializable()> Public Class dataBloqueoCliente
        Public IDClientes() As String
        Public Bloquear As Boolean
        Public IDOperarioBloqueo As String
        Public DescOperarioBloqueo As String

        Public Sub New(ByVal IDClientes() As String, ByVal Bloquear As Boolean, Optional ByVal IDOperarioBloqueo As String = Nothing, Optional ByVal DescOperarioBloqueo As String = Nothing)
            Me.IDClientes = IDClientes
            Me.Bloquear = Bloquear
            Me.IDOperarioBloqueo = IDOperarioBloqueo
            Me.DescOperarioBloqueo = DescOperarioBloqueo
        End Sub
    End Class

    ''' <summary>
    ''' Blocks the given customers under the operator, or unblocks them clearing the operator and the
    ''' block's text. A customer that does not exist is passed over.
    ''' </summary>
    <Task()> Public Shared Sub BloqueoCliente(ByVal data As dataBloqueoCliente, ByVal services As ServiceProvider)
        If data Is Nothing OrElse data.IDClientes Is Nothing OrElse data.IDClientes.Length = 0 Then Exit Sub
        Dim cli As New Cliente
        For Each id As String In data.IDClientes
            Dim dt As DataTable = cli.SelOnPrimaryKey(id)
            If dt.Rows.Count = 0 Then Continue For
            Dim dr As DataRow = dt.Rows(0)
            dr("Bloqueado") = data.Bloquear
            If data.Bloquear Then
                dr("IDOperarioBloqueo") = IIf(Length(data.IDOperarioBloqueo) > 0, data.IDOperarioBloqueo, DBNull.Value)
            Else
                dr("IDOperarioBloqueo") = DBNull.Value
                dr("TextoBloqueo") = DBNull.Value
            End If
            cli.Update(dt)
        Next
    End Sub

End Class
