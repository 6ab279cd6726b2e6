Option Compare Text

' The supplier incident's handlers: the delivery note line it is about (its supplier, article, lot
' and quantity), the article's lot, serial number and location lookups, the percentage of
' rejected pieces and the incident's costs, and the editing of its description.
Partial Public Class MntoIncidenciaProveedor


    Private Sub MntoIncidenciaProveedor_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        MStrAlmacen = Nothing
        ConfigAdvLote()
        NtbPorcentajeDef.Value = PorcentajeRechazadas()
        CalcularTotalesGasto()
    End Sub

    ''' <summary>The delivery note line chosen gives the incident its supplier, article, lot and quantity served.</summary>
    Private Sub AdvAlbaran_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvAlbaran.SelectionChanged
        If e.Selected Is Nothing OrElse e.Selected.Rows.Count = 0 Then Exit Sub
        Dim fila As DataRow = e.Selected.Rows(0)
        For Each campo As String In New String() {"IDProveedor", "IDArticulo", "Lote"}
            If fila.Table.Columns.Contains(campo) AndAlso CurrentRow.Table.Columns.Contains(campo) Then CurrentRow(campo) = fila(campo)
        Next
        If fila.Table.Columns.Contains("QServida") Then CurrentRow("QServida") = fila("QServida")
        If fila.Table.Columns.Contains("IDAlmacen") Then MStrAlmacen = fila("IDAlmacen") & String.Empty
        ConfigAdvLote()
    End Sub

    ''' <summary>The article's description; its serial number or its lot identifies the pieces.</summary>
    Private Sub AdvArticulo_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvArticulo.SelectionChanged
        If e.Selected IsNot Nothing AndAlso e.Selected.Rows.Count > 0 AndAlso e.Selected.Columns.Contains("DescArticulo") Then
            ULblArticulo.Text = e.Selected.Rows(0)("DescArticulo") & String.Empty
        End If
        ConfigAdvLote()
    End Sub

    ''' <summary>With a delivery note line, the article is the line's.</summary>
    Private Sub AdvArticulo_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvArticulo.SetPredefinedFilter
        If Length(CurrentRow("IDLineaAlbaran")) > 0 Then
            Dim linea As DataTable = New Cyrinex.Expertis.Business.Negocio.AlbaranCompraLinea().SelOnPrimaryKey(CurrentRow("IDLineaAlbaran"))
            If linea.Rows.Count > 0 Then e.Filter.Add(New StringFilterItem("IDArticulo", linea.Rows(0)("IDArticulo")))
        End If
    End Sub

    ''' <summary>A lot not in the list is accepted only when it is the one the incident holds.</summary>
    Private Sub AdvLote_NotInList(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NotInListEventArgs) Handles AdvLote.NotInList
        If CurrentRow("Lote") & String.Empty = Me.AdvLote.Text Then e.Cancel = False
    End Sub

    ''' <summary>The lots of the incident's article (in the delivery note's warehouse, when known).</summary>
    Private Sub AdvLote_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvLote.SetPredefinedFilter
        e.Filter.Add(FiltroPorArticuloAlmacen())
    End Sub

    ''' <summary>The locations of the incident's article and lot.</summary>
    Private Sub AdvUbicacion_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvUbicacion.SetPredefinedFilter
        e.Filter.Add(FiltroPorArticuloAlmacen())
        If Length(CurrentRow("Lote")) > 0 Then e.Filter.Add(New StringFilterItem("Lote", CurrentRow("Lote")))
    End Sub

    Private Sub NtbQRechazada_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NtbQRechazada.ValueChanged, NtbQVerificada.ValueChanged
        NtbPorcentajeDef.Value = PorcentajeRechazadas()
    End Sub

    Private Sub Costes_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NtbQPieza.ValueChanged, NtbPrecioPieza.ValueChanged, NtbQTiempoSeleccion.ValueChanged, NtbPrecioSeleccion.ValueChanged, NtbQTiempoRecuperacion.ValueChanged, NtbPrecioRecuperacion.ValueChanged, NtbOtrosCostes.ValueChanged
        CalcularTotalesGasto()
    End Sub

    ''' <summary>The incident's description edited in the text editor; written back on OK.</summary>
    Private Sub cmdTexto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdTexto.Click
        Dim frm As New CommonClasses.FormularioTexto
        frm.SoloLectura = False
        frm.Texto = Me.TxtDescIncidencia.Text & String.Empty
        If frm.ShowDialog() = DialogResult.OK Then Me.TxtDescIncidencia.Text = frm.Texto & String.Empty
        frm.Dispose()
    End Sub

    ''' <summary>An article with serial numbers is identified by its serial number, any other by its lot.</summary>
    Private Sub ConfigAdvLote()
        Dim porSerie As Boolean = False
        If Length(AdvArticulo.Value) > 0 Then
            Dim art As DataTable = New Cyrinex.Expertis.Business.Negocio.Articulo().SelOnPrimaryKey(AdvArticulo.Value)
            porSerie = art.Rows.Count > 0 AndAlso art.Columns.Contains("NSerieObligatorio") AndAlso CBool(Nz(art.Rows(0)("NSerieObligatorio"), False))
        End If
        advNSerie.Visible = porSerie
        AdvLote.Visible = Not porSerie
    End Sub

    ''' <summary>The lots of the incident's article, in the delivery note's warehouse when known.</summary>
    Private Function FiltroPorArticuloAlmacen() As Filter
        Dim f As New Filter
        If Length(AdvArticulo.Value) = 0 Then
            f.Add(New IsNullFilterItem("IDArticulo", True))
        Else
            f.Add(New StringFilterItem("IDArticulo", AdvArticulo.Value))
            If Length(MStrAlmacen) > 0 Then f.Add(New StringFilterItem("IDAlmacen", MStrAlmacen))
        End If
        Return f
    End Function

    ''' <summary>The pieces rejected as a percentage of those verified; 0 when none were verified.</summary>
    Private Function PorcentajeRechazadas() As Double
        Dim verificadas As Double = CDbl(Nz(NtbQVerificada.Value, 0))
        If verificadas = 0 Then Return 0
        Return CDbl(Nz(NtbQRechazada.Value, 0)) * 100 / verificadas
    End Function

    ''' <summary>
    ''' The incident's costs: the pieces (quantity at their price), the sorting and the recovery
    ''' (hours at their price each), and in all, with the other costs and the transport.
    ''' </summary>
    Private Sub CalcularTotalesGasto()
        NtbTotalPieza.Value = CDbl(Nz(NtbQPieza.Value, 0)) * CDbl(Nz(NtbPrecioPieza.Value, 0))
        NtbTotalSeleccion.Value = CDbl(Nz(NtbQTiempoSeleccion.Value, 0)) * CDbl(Nz(NtbPrecioSeleccion.Value, 0))
        NtbTotalRecuperacion.Value = CDbl(Nz(NtbQTiempoRecuperacion.Value, 0)) * CDbl(Nz(NtbPrecioRecuperacion.Value, 0))
        NtbTotalGasto.Value = CDbl(NtbTotalPieza.Value) + CDbl(NtbTotalSeleccion.Value) + CDbl(NtbTotalRecuperacion.Value) _
            + CDbl(Nz(NtbOtrosCostes.Value, 0)) + CDbl(Nz(NtbCosteTransporte.Value, 0))
    End Sub

End Class
