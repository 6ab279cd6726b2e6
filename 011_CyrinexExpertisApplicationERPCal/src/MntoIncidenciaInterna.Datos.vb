Option Compare Text

' The internal non-conformity's helpers its handlers call: the order's and the article's data, the
' lot or serial number lookups of the article in the warehouse of the delivery note, the
' percentage of defective pieces and the incident's costs.
Partial Public Class MntoIncidenciaInterna

    ''' <summary>The article and lot the previous order left are cleared before the new order's.</summary>
    Private Sub ResetearValoresDeOrden()
        CurrentRow("IDArticulo") = DBNull.Value
        ResetearValoresDeArticulo()
    End Sub

    ''' <summary>The article of the order (route operation) chosen.</summary>
    Private Sub DatosOrden()
        Dim fila As DataRow = AdvNOrden.SelectedRow
        If fila Is Nothing Then Exit Sub
        If fila.Table.Columns.Contains("IDArticulo") AndAlso Length(fila("IDArticulo")) > 0 Then
            CurrentRow("IDArticulo") = fila("IDArticulo")
            AdvArticulo.Value = fila("IDArticulo")
            DatosArticulo()
            ConfigAdvLote()
        End If
    End Sub

    ''' <summary>The lot or serial number and location of the previous article are cleared.</summary>
    Private Sub ResetearValoresDeArticulo()
        CurrentRow("Lote") = DBNull.Value
        CurrentRow("Ubicacion") = DBNull.Value
        AdvLote.Text = String.Empty
        advNSerie.Text = String.Empty
        TxtUbicacion.Text = String.Empty
    End Sub

    ''' <summary>The article's description beside its code.</summary>
    Private Sub DatosArticulo()
        Dim fila As DataRow = AdvArticulo.SelectedRow
        If fila IsNot Nothing AndAlso fila.Table.Columns.Contains("DescArticulo") Then ULblArticulo.Text = fila("DescArticulo") & String.Empty
    End Sub

    ''' <summary>
    ''' An article with serial numbers is identified by its serial number, any other by its lot:
    ''' only the lookup that applies is shown.
    ''' </summary>
    Private Sub ConfigAdvLote()
        Dim fila As DataRow = AdvArticulo.SelectedRow
        Dim porSerie As Boolean = fila IsNot Nothing AndAlso fila.Table.Columns.Contains("NSerieObligatorio") AndAlso CBool(Nz(fila("NSerieObligatorio"), False))
        advNSerie.Visible = porSerie
        AdvLote.Visible = Not porSerie
    End Sub

    ''' <summary>
    ''' The articles of the lines of the sales delivery note of the incident, which its article
    ''' lookup offers; none (no restriction) without a delivery note.
    ''' </summary>
    Private Function FiltrarPorAV() As ArrayList
        Dim lista As New ArrayList
        If Length(CurrentRow("IDAlbaran")) = 0 Then Return lista
        Dim lineas As DataTable = New Cyrinex.Expertis.Business.Negocio.AlbaranVentaLinea().Filter(New NumberFilterItem("IDAlbaran", CurrentRow("IDAlbaran")))
        For Each r As DataRow In lineas.Rows
            If Length(r("IDArticulo")) > 0 AndAlso Not lista.Contains(r("IDArticulo")) Then lista.Add(r("IDArticulo"))
        Next
        Return lista
    End Function

    ''' <summary>
    ''' The lots or serial numbers of the incident's article, in the warehouse of its delivery note
    ''' when there is one; Nothing without an article.
    ''' </summary>
    Private Function FiltroPorArticuloAlmacen() As Filter
        If Length(AdvArticulo.Value) = 0 Then Return Nothing
        Dim f As New Filter
        f.Add(New StringFilterItem("IDArticulo", AdvArticulo.Value))
        If Length(MStrAlmacen) > 0 Then f.Add(New StringFilterItem("IDAlmacen", MStrAlmacen))
        Return f
    End Function

    ''' <summary>
    ''' The pieces still defective (rejected and not recovered) as a percentage of those received;
    ''' 0 when none were received.
    ''' </summary>
    Private Function PorcentajeDefectuosas() As Double
        Dim recibidas As Double = CDbl(Nz(NtbQRecepcionada.Value, 0))
        If recibidas = 0 Then Return 0
        Dim defectuosas As Double = CDbl(Nz(NtbQRechazada.Value, 0)) - CDbl(Nz(NtbQRecuperada.Value, 0))
        Return defectuosas * 100 / recibidas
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
