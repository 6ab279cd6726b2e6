''' <summary>
''' A VAT declaration (its number and year) and the invoices it takes (Filtro). Number and year
''' left at 0 release the invoices from the declaration they were in.
''' </summary>
<Serializable()> Public Class DataDeclaraciones
    Public NDeclaracionIVA As Integer
    Public AñoDeclaracionIVA As Integer
    Public Filtro As Filter

    Public Sub New(Optional ByVal NDeclaracionIVA As Integer = 0, Optional ByVal AñoDeclaracionIVA As Integer = 0, Optional ByVal Filtro As Filter = Nothing)
        Me.NDeclaracionIVA = NDeclaracionIVA
        Me.AñoDeclaracionIVA = AñoDeclaracionIVA
        Me.Filtro = Filtro
    End Sub

    ''' <summary>Writes the declaration into the invoices of the table that the filter selects, and saves them.</summary>
    Friend Sub Declarar(ByVal Facturas As BusinessHelper)
        If Me.Filtro Is Nothing OrElse Me.Filtro.Count = 0 Then Exit Sub
        Dim dt As DataTable = Facturas.Filter(Me.Filtro)
        If dt.Rows.Count = 0 Then Exit Sub
        For Each dr As DataRow In dt.Rows
            If Me.NDeclaracionIVA = 0 AndAlso Me.AñoDeclaracionIVA = 0 Then
                dr("NDeclaracionIVA") = DBNull.Value
                dr("AñoDeclaracionIVA") = DBNull.Value
            Else
                dr("NDeclaracionIVA") = Me.NDeclaracionIVA
                dr("AñoDeclaracionIVA") = Me.AñoDeclaracionIVA
            End If
        Next
        BusinessHelper.UpdateTable(dt)
    End Sub
End Class

Partial Public Class FacturaVentaCabecera
    ''' <summary>The sales invoices of the filter go into the VAT declaration (or leave it, see DataDeclaraciones).</summary>
    <Task()> Public Shared Sub DeclararIVAVenta(ByVal data As DataDeclaraciones, ByVal services As ServiceProvider)
        data.Declarar(New FacturaVentaCabecera)
    End Sub
End Class

Partial Public Class FacturaCompraCabecera
    ''' <summary>The purchase invoices of the filter go into the VAT declaration (or leave it, see DataDeclaraciones).</summary>
    <Task()> Public Shared Sub DeclararIVACompra(ByVal data As DataDeclaraciones, ByVal services As ServiceProvider)
        data.Declarar(New FacturaCompraCabecera)
    End Sub
End Class
