' Maintenance form for internal incidents, built on SimpleMnto. Selecting a delivery line, order
' or article in the lookups fills the related fields, and selecting an article also resets the lot
' lookup. The lot and serial-number lookups are limited to the chosen article and warehouse, and
' the article lookup to the IDs returned by FiltrarPorAV. Value changes recalculate the defect
' percentage and the cost totals, and two buttons open a text dialog for editing long texts.
' Option Compare Text makes every string comparison here case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DM
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Calidad.Business
Imports Cyrinex.Expertis.Business.Negocio.Producto.Business
Imports Cyrinex.Expertis.Business.Negocio.Albaran.Business
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Calidad.BE
Imports Cyrinex.Expertis.Business.Produccion.BE
Imports Cyrinex.Expertis.Business.Negocio.Producto.BE
Imports Cyrinex.Expertis.Engine.Exceptions
Imports Cyrinex.Expertis.Business.Negocio.Albaran.BE

Partial Public Class MntoIncidenciaInterna
    Inherits SimpleMnto

    ''' <summary>
    ''' Warehouse of the last selected delivery line, stored as an empty string when the column is
    ''' DBNull.
    ''' </summary>
    Private MStrAlmacen As String
    Friend WithEvents AdvCliente As Engine.UI.AdvSearch
    Friend WithEvents TxtDescIncidencia As Engine.UI.TextBox
    Friend WithEvents AdvArticulo As Engine.UI.AdvSearch
    Friend WithEvents AdvLote As Engine.UI.AdvSearch
    Friend WithEvents TxtUbicacion As Engine.UI.TextBox
    Friend WithEvents NtbQRecepcionada As Engine.UI.NumericTextBox
    Friend WithEvents NtbPorcentajeDef As Engine.UI.NumericTextBox
    Friend WithEvents TxtTextoCierre As Engine.UI.TextBox
    Friend WithEvents ClbFechaAlbaran As Engine.UI.CalendarBox
    Friend WithEvents advNSerie As Engine.UI.AdvSearch

    Private Sub AdvAlbaran_SelectionChanged(ByVal sender As System.Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs)
        ' Only the first selected row is read, and nothing changes unless that row carries a
        ' delivery line ID.
        If e.Selected IsNot Nothing AndAlso Not IsDBNull(e.Selected.Rows(0)("IDLineaAlbaran")) Then
            CurrentRow("IDAlbaran") = e.Selected.Rows(0)("IDAlbaran")
            Me.ClbFechaAlbaran.Value = e.Selected.Rows(0)("FechaAlbaran")
            Me.AdvCliente.Value = e.Selected.Rows(0)("IDCliente")
            Me.AdvArticulo.Value = e.Selected.Rows(0)("IDArticulo")
            ' Appending String.Empty turns a DBNull column into an empty string, so the text boxes
            ' never receive DBNull.
            Me.TxtUbicacion.Text = e.Selected.Rows(0)("Ubicacion") & String.Empty
            Me.NtbQRecepcionada.Value = e.Selected.Rows(0)("QServida")
            Me.MStrAlmacen = e.Selected.Rows(0)("IDAlmacen") & String.Empty
            ' This check reads the article lookup after its value was set above. If the article
            ' requires a serial number, the line's lot goes to the serial control, otherwise to
            ' the lot control. A null flag counts as not required.
            If AdvArticulo.SelectedRow() IsNot Nothing AndAlso CBool(Nz(AdvArticulo.SelectedRow()("NSerieObligatorio"), False)) Then
                advNSerie.Value = e.Selected.Rows(0)("lote") & String.Empty
                advNSerie.Text = e.Selected.Rows(0)("lote") & String.Empty
            Else
                Me.AdvLote.Value = e.Selected.Rows(0)("lote") & String.Empty
                Me.AdvLote.Text = e.Selected.Rows(0)("lote") & String.Empty
            End If
        End If
    End Sub

    Private Sub AdvNOrden_SelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs)
        ' Order fields are cleared first so that values from the previous order cannot survive
        ' into the data loaded by DatosOrden.
        If Not IsNothing(e.Selected) AndAlso Not IsDBNull(e.Selected.Rows(0)("IDOrden")) Then
            ResetearValoresDeOrden()
            DatosOrden()
        End If

    End Sub

    Private Sub AdvArticulo_SelectionChanged(ByVal sender As System.Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs)
        If e.Selected IsNot Nothing AndAlso Not IsDBNull(e.Selected.Rows(0)("IDArticulo")) Then
            ' The order matters: old article values are cleared, the new article's data is loaded,
            ' and only then is the lot lookup reconfigured for that article.
            ResetearValoresDeArticulo()
            DatosArticulo()
            ConfigAdvLote()
        End If
    End Sub

    Private Sub AdvArticulo_SetPredefinedFilter(ByVal sender As System.Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs)
        ' The returned IDs are combined with OR. For example, the list {A1, A2} becomes IDArticulo
        ' = A1 Or IDArticulo = A2. The OR group is added even when the list is empty or Nothing.
        Dim LstIDArticulo As ArrayList = FiltrarPorAV()
        Dim FlItem As New Filter(FilterUnionOperator.Or)

        If LstIDArticulo IsNot Nothing AndAlso LstIDArticulo.Count > 0 Then
            For Each objID As Object In LstIDArticulo
                FlItem.Add("IDArticulo", objID)
            Next
        End If
        e.Filter.Add(FlItem)
    End Sub

    Private Sub AdvLote_NotInList(ByVal sender As System.Object, ByVal e As Engine.UI.NotInListEventArgs)
        ' Typed text that is not in the list is accepted only when it equals the lot already
        ' stored on the record. Because comparison ignores case, a stored "l-01" also accepts
        ' "L-01".
        If CurrentRow("Lote") & String.Empty = Me.AdvLote.Text Then e.Cancel = False
    End Sub
    Private Sub advNSerie_NotInList(ByVal sender As System.Object, ByVal e As Engine.UI.NotInListEventArgs)
        If CurrentRow("Lote") & String.Empty = Me.advNSerie.Text Then e.Cancel = False
    End Sub

    Private Sub AdvLote_SelectionChanged(ByVal sender As System.Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs)
        ' Location is copied from the lot only when the article does not require serial numbers.
        If e.Selected IsNot Nothing AndAlso AdvArticulo.SelectedRow() IsNot Nothing AndAlso Not Nz(AdvArticulo.SelectedRow()("NSerieObligatorio"), False) Then
            Me.TxtUbicacion.Text = e.Selected.Rows(0)("Ubicacion") & String.Empty
        End If
    End Sub

    Private Sub AdvLote_SetPredefinedFilter(ByVal sender As System.Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs)
        Dim FitArticuloAlm As Filter
        FitArticuloAlm = FiltroPorArticuloAlmacen()

        ' When no article/warehouse filter can be built, a null-check item on IDArticulo is added
        ' in place of the article filter.
        If FitArticuloAlm Is Nothing Then
            e.Filter.Add(New IsNullFilterItem("IDArticulo", True))
        Else
            e.Filter.Add(FitArticuloAlm)
        End If

    End Sub

    ''' <summary>
    ''' Uses the same article/warehouse criteria as the lot lookup, so serial numbers and lots are
    ''' filtered alike.
    ''' </summary>
    Private Sub advNSerie_SetPredefinedFilter(ByVal sender As System.Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs)
        Dim FitArticuloAlm As Filter
        FitArticuloAlm = FiltroPorArticuloAlmacen()

        If FitArticuloAlm Is Nothing Then
            e.Filter.Add(New IsNullFilterItem("IDArticulo", True))
        Else
            e.Filter.Add(FitArticuloAlm)
        End If

    End Sub

    '**************************************************************************
    ' Cálculo de porcentaje de piezas defectuosas sobre el involucrado (1 %)
    '**************************************************************************
    Private Sub NtbQRecuperada_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The defect percentage is recomputed on every change of the recovered quantity.
        Me.NtbPorcentajeDef.Value = PorcentajeDefectuosas()
    End Sub

    '*****************************************************************************************
    'Calcula los costes del Gasto vinculado a una Recepción (coste unitario y coste total)
    '*****************************************************************************************
    Private Sub NtbPrecioSeleccion_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        'Costes del GASTO
        '------------------
        CalcularTotalesGasto()

    End Sub

    'edición del texto de cierre
    Private Sub CmdComentario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The dialog opens only when the closing text already has content, so clicking does
        ' nothing on an empty field. The form is disposed whether the user confirms or cancels.
        If Length(Me.TxtTextoCierre.Text) > 0 Then
            Dim frm As New CommonClasses.FormularioTexto
            frm.SoloLectura = False
            frm.Texto = Me.TxtTextoCierre.Text & String.Empty
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Me.TxtTextoCierre.Text = frm.Texto & String.Empty
            End If
            frm.Dispose()
        End If
    End Sub

    'edición del texto de descripción de incidencia
    Private Sub CmdTexto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Same rule as the closing text: an empty description opens no dialog, and only an OK
        ' result copies the edited text back.
        If Length(Me.TxtDescIncidencia.Text) > 0 Then
            Dim frm As New CommonClasses.FormularioTexto
            frm.SoloLectura = False
            frm.Texto = Me.TxtDescIncidencia.Text & String.Empty
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Me.TxtDescIncidencia.Text = frm.Texto & String.Empty
            End If
            frm.Dispose()
        End If
    End Sub

End Class
