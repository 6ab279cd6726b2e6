Partial Public Class GestionArticuloTPV

    ''' <summary>
    ''' Puts an article read at the till (its code and quantity, from LecturaArticuloCantidad) on the
    ''' document's lines. An article read on its own (Articulo, Ninguna) goes to the document the
    ''' header is: a delivery note (the ticket) when it has IDAlbaran, else a sales order. A positive
    ''' quantity is added to the article's lines (gift lines of its promotions first, then its
    ''' ordinary line) or, with no line of the article, makes a new line; a negative one is taken off
    ''' its lines (see TratarCantidadNegativa). Nothing happens when the header is not valid.
    ''' </summary>
    Public Sub InsertarArticuloIntro(ByVal datIntro As Lornezo.Business.TPV.DataArticuloIntro, ByVal Cabecera As DataRow, ByVal dtLineas As DataTable)
        If datIntro Is Nothing OrElse Cabecera Is Nothing OrElse dtLineas Is Nothing Then Exit Sub
        If datIntro.Entidad <> EnumEntidadArticulo.AlbaranVenta AndAlso datIntro.Entidad <> EnumEntidadArticulo.PedidoVenta Then
            datIntro.Entidad = IIf(Cabecera.Table.Columns.Contains("IDAlbaran"), EnumEntidadArticulo.AlbaranVenta, EnumEntidadArticulo.PedidoVenta)
        End If
        If Not ValidarDatosCabecera(Cabecera, datIntro.Entidad) Then Exit Sub

        Dim CantField As String = IIf(datIntro.Entidad = EnumEntidadArticulo.AlbaranVenta, "QServida", "QPedida")
        Dim lineas As New List(Of DataInfoLineasArticulo)
        For Each linea As DataRow In dtLineas.Rows
            If linea.RowState = DataRowState.Deleted Then Continue For
            If (linea("IDArticulo") & String.Empty) <> datIntro.CodArticulo Then Continue For
            If linea.Table.Columns.Contains("IDLineaPadre") AndAlso Not linea.IsNull("IDLineaPadre") Then Continue For
            If datIntro.Entidad = EnumEntidadArticulo.AlbaranVenta Then
                If linea.Table.Columns.Contains("IDLineaAlbaranDevolucion") AndAlso Not linea.IsNull("IDLineaAlbaranDevolucion") Then Continue For
                If linea.Table.Columns.Contains("IDLineaPedido") AndAlso Not linea.IsNull("IDLineaPedido") Then Continue For
            End If
            Dim info As New DataInfoLineasArticulo(linea("IDArticulo") & String.Empty, Nz(linea(CantField), 0), _
                CBool(IIf(linea.Table.Columns.Contains("Regalo"), Nz(Valor(linea, "Regalo"), False), False)), _
                Valor(linea, "IDPromocion") & String.Empty, Nz(Valor(linea, "IDPromocionLinea"), -1), _
                Nz(Valor(linea, "QPendientePromocion"), 0), Nz(Valor(linea, "QMaxPendientePromocion"), 0))
            info.Row = linea
            lineas.Add(info)
        Next

        If datIntro.Cantidad > 0 Then
            If lineas.Count > 0 Then
                TratarCantidadPositiva(datIntro, Cabecera, dtLineas, lineas)
            Else
                AddLinea(datIntro, Cabecera, dtLineas)
            End If
        ElseIf datIntro.Cantidad < 0 Then
            TratarCantidadNegativa(datIntro, Cabecera, dtLineas, lineas)
        End If
    End Sub

    ''' <summary>The value of a column of the line, Nothing when the lines have no such column.</summary>
    Private Shared Function Valor(ByVal linea As DataRow, ByVal columna As String) As Object
        If Not linea.Table.Columns.Contains(columna) Then Return Nothing
        Return linea(columna)
    End Function

End Class
