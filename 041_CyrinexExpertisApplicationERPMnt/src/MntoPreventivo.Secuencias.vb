Option Compare Text

Partial Class MntoPreventivo

    ''' <summary>
    ''' Numbers the column (Secuencia of the operations, OrdenRuta of the assets) of the grid's
    ''' rows not deleted. SoloVacios: only the rows without a number get one, the next after the
    ''' highest; otherwise every row is numbered again 1, 2, 3... in its current order, so a
    ''' deleted or moved row leaves no gap. Returns the same table, to be bound again.
    ''' </summary>
    Private Function TratarSecuencias(ByVal dt As DataTable, ByVal columna As String, ByVal soloVacios As Boolean) As DataTable
        If dt Is Nothing Then Return dt
        Dim filas() As DataRow = dt.Select(Nothing, Nothing, DataViewRowState.CurrentRows)
        If soloVacios Then
            Dim maximo As Integer = 0
            For Each r As DataRow In filas
                If Length(r(columna)) > 0 AndAlso CInt(r(columna)) > maximo Then maximo = CInt(r(columna))
            Next
            For Each r As DataRow In filas
                If Length(r(columna)) = 0 Then
                    maximo += 1
                    r(columna) = maximo
                End If
            Next
        Else
            Dim ordenadas As List(Of DataRow) = filas.OrderBy(Function(r) If(Length(r(columna)) = 0, Integer.MaxValue, CInt(r(columna)))).ToList()
            For i As Integer = 0 To ordenadas.Count - 1
                If Not AreEquals(ordenadas(i)(columna), i + 1) Then ordenadas(i)(columna) = i + 1
            Next
        End If
        Return dt
    End Function

End Class
