Partial Public Class ValoresAyB

    ''' <summary>
    ''' For values whose types are known only when it runs (a row's fields, Nz of them): the amounts
    ''' of a row when the first is one (a DataRow through its accessor), else that value taken as an
    ''' amount; the currency and its rates as given.
    ''' </summary>
    Public Sub New(ByVal Importe As Object, ByVal IDMoneda As Object, ByVal CambioA As Object, ByVal CambioB As Object)
        If TypeOf Importe Is IPropertyAccessor Then
            Me.Row = CType(Importe, IPropertyAccessor)
        ElseIf TypeOf Importe Is DataRow Then
            Me.Row = New DataRowPropertyAccessor(CType(Importe, DataRow))
        Else
            Me.Importe = CDbl(Nz(Importe, 0))
        End If
        Me.IDMoneda = Nz(IDMoneda, String.Empty) & String.Empty
        Me.CambioA = CDbl(Nz(CambioA, 0))
        Me.CambioB = CDbl(Nz(CambioB, 0))
    End Sub

End Class
