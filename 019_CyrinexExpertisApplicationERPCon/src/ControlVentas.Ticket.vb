Partial Public Class ControlVentas

    ''' <summary>
    ''' Shows the column of the promotion units still pending only while a line of the sale has some
    ''' (as the till's MntoTPV does).
    ''' </summary>
    Private Sub ComprobarEstadosPromocion()
        If GrdTPV.RecordCount > 0 AndAlso CType(GrdTPV.DataSource, DataTable).Columns.Contains("QPendientePromocion") Then
            Dim hay As Boolean = (From oRow As DataRow In CType(GrdTPV.DataSource, DataTable).AsEnumerable
                                  Where oRow.RowState <> DataRowState.Deleted AndAlso Nz(oRow!QPendientePromocion, 0) > 0).Any
            GrdTPV.Columns("QPendientePromocion").Visible = hay
        End If
    End Sub

    ''' <summary>
    ''' Sends the ticket built in Ticket to the receipt printer (run on its own thread, as MntoTPV's);
    ''' a printer failure is not to stop the sale.
    ''' </summary>
    Private Sub EnviarImpresora()
        Try
            Dim printer As New Impresora
            printer.Open(1000)
            Try
                printer.Imprimir(Ticket.ToString, String.Empty)
                printer.Cortar(90)
            Finally
                printer.close()
            End Try
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Prices the sale's lines again for the customer and price list given (the lines' IDTarifa
    ''' rule, as MntoTPV's ActualizarTarifa), at today's date.
    ''' </summary>
    Private Sub ActualizarTicket(ByVal IDCliente As String, ByVal IDTarifa As String)
        If Length(IDCliente) = 0 OrElse Length(IDTarifa) = 0 Then Exit Sub
        Dim dt As DataTable = CType(Me.GrdTPV.DataSource, DataTable)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Exit Sub
        Dim objln As New Business.Negocio.AlbaranVentaLinea
        Dim bd As New BusinessData(CurrentRow)
        bd("IDCliente") = IDCliente
        bd("IDTarifa") = IDTarifa
        bd("Fecha") = Today
        For Each row As DataRow In dt.Select
            Dim bdLinea As New BusinessData(row)
            bdLinea = objln.ApplyBusinessRule("IDTarifa", IDTarifa, bdLinea, bd)
            For Each dc As DataColumn In row.Table.Columns
                row(dc.ColumnName) = bdLinea(dc.ColumnName)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Adds the gift line of the promotion line the current sale line falls under
    ''' (mIDPromocionLinea): for each gift of it, the gift article in as many times its gift quantity
    ''' as the line's quantity holds the promotion's quantity, at no price, marked as a gift of that
    ''' promotion line. Nothing when the line does not reach the promotion's quantity.
    ''' </summary>
    Private Sub NuevaLineaRegalo()
        Dim dtLineas As DataTable = CType(GrdTPV.DataSource, DataTable)
        If dtLineas Is Nothing OrElse GrdTPV.GetRow Is Nothing OrElse GrdTPV.GetRow.DataRow Is Nothing Then Exit Sub
        Dim drActual As DataRow = CType(GrdTPV.GetRow.DataRow, DataRowView).Row
        Dim dtPromoLinea As DataTable = New Business.Negocio.PromocionLinea().SelOnPrimaryKey(mIDPromocionLinea)
        If dtPromoLinea.Rows.Count = 0 OrElse Nz(dtPromoLinea.Rows(0)("QPedida"), 0) = 0 Then Exit Sub
        Dim veces As Double = Fix(Nz(drActual("QServida"), 0) / dtPromoLinea.Rows(0)("QPedida"))
        If veces <= 0 Then Exit Sub
        Dim dtRegalos As DataTable = New Business.Negocio.PromocionRegalo().Filter(New NumberFilterItem("IDPromocionLinea", mIDPromocionLinea))
        For Each drRegalo As DataRow In dtRegalos.Rows
            Dim q As Double = veces * Nz(drRegalo("QRegalo"), 0)
            If q <= 0 Then Continue For
            Dim dr As DataRow = dtLineas.NewRow
            dr.ItemArray = drActual.ItemArray
            If dtLineas.Columns.Contains("IDLineaAlbaran") Then dr("IDLineaAlbaran") = DBNull.Value
            dr("IDArticulo") = drRegalo("IDArticuloRegalo")
            Dim dtArt As DataTable = New Business.Negocio.Articulo().SelOnPrimaryKey(drRegalo("IDArticuloRegalo"))
            If dtArt.Rows.Count > 0 AndAlso dtLineas.Columns.Contains("DescArticulo") Then dr("DescArticulo") = dtArt.Rows(0)("DescArticulo")
            dr("QServida") = q
            For Each c As String In New String() {"Precio", "PVP", "Importe", "ImportePVP"}
                If dtLineas.Columns.Contains(c) Then dr(c) = 0
            Next
            dr("Regalo") = True
            dr("IDPromocion") = dtPromoLinea.Rows(0)("IDPromocion")
            dr("IDPromocionLinea") = mIDPromocionLinea
            If dtLineas.Columns.Contains("QPendientePromocion") Then dr("QPendientePromocion") = 0
            dtLineas.Rows.Add(dr)
        Next
    End Sub

End Class
