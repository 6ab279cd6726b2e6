' Lets the user break the selected grid line down into lots or serial numbers, depending on
' whether its article is managed by lots or requires serials. For lots, Desglose opens either the
' existing-lot dialog or MLotes, and mLotes_ReturningData saves the lots and any tracking rows
' that MLotes returns. For serials, Desglose configures MSeries, caches the grid table in
' mDtGridLineas and, on OK, calls NumerosDeSerie. NumerosDeSerie replaces the current line with
' one line per chosen serial in that cached table.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Engine.Enumeraciones
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.Primitivas
Imports Cyrinex.Expertis.Engine.Services
Imports Cyrinex.Expertis.Business.Negocio.Sincronizacion.Exportacion
Imports Cyrinex.Expertis.Business.Negocio.Sincronizacion

Partial Public Class MntoAlbaranVenta
  Inherits SimpleMnto

  ''' <summary>
  ''' Handles only the current grid row. The lot branch wins over the serial branch when both flags
  ''' are set, and an unselected row (Row = -1) does nothing in either branch.
  ''' </summary>
  Protected Overridable Sub Desglose()
    Dim dt As DataTable
    Dim dlg As AlbaranVentaLoteUserDialog
    Dim ob As DialogResult
    Dim arrSDUS() As StockUpdateData
    Dim msg As DetalleActualizacionStock
    Dim FormNumerosSerieSituacion As NSerieSituacion
    With Me.GridLineaAlbaran

      If CBool(.GetValue("GestionStockPorLotes")) Then
        If .Row <> -1 Then
          ' Lot work is allowed only when RecordsState is 2; any other state shows the
          ' pending-updates message, so lots are never edited over unsaved changes.
          If RecordsState = 2 Then
            ' Lots already stored for this line decide which dialog opens: an existing set is
            ' shown for review or deletion, and an empty set opens MLotes to pick new lots.
            dt = (New AlbaranVentaLote).Filter(New NumberFilterItem("IDLineaAlbaran", .GetValue("IDLineaAlbaran")))
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
              dlg = New AlbaranVentaLoteUserDialog
              dlg.mArticulo = CType(.GetValue("IDArticulo") & String.Empty, String)
              dlg.mAlmacen = CType(.GetValue("IDAlmacen") & String.Empty, String)
              dlg.mDocumento = CurrentRow("NAlbaran")
              dlg.mTextoDocumento = "Albarán Nº. "
              dlg.Grid.DataSource = dt
              ' The handler is attached only while the modal dialog is open, so deletions made in
              ' it refresh the form, and it is detached before the dialog is reused.
              AddHandler dlg.RecordsDeleted, AddressOf AlbaranLoteUserDialogRecordsDeleted
              dlg.ShowDialog()
              RemoveHandler dlg.RecordsDeleted, AddressOf AlbaranLoteUserDialogRecordsDeleted
            Else
              ' When MLotes returns OK, its ReturningData event runs mLotes_ReturningData, which
              ' persists the chosen lots. Stock is updated only afterwards, and only when
              ' automatic stock update is on.
              Me.MLotes.EsSeguimiento = True
              ob = Me.MLotes.ShowDialog(.GetValue("IDLineaAlbaran"))

              If ob = DialogResult.OK Then
                If mblnActualizaStockAuto Then
                  arrSDUS = ExpertisApp.ExecuteTask( _
                          Of Integer, StockUpdateData()) _
                          (AddressOf AlbaranVentaCabecera.ActualizarStockAlbaran, _
                          CurrentRow("IDAlbaran"))

                  ' The stock task returns one entry per update detail. A null or empty result
                  ' shows no dialog and skips the requery.
                  If arrSDUS IsNot Nothing AndAlso arrSDUS.Length > 0 Then
                    msg = New DetalleActualizacionStock
                    msg.DataSource = arrSDUS
                    msg.ShowDialog()
                    msg.Dispose()
                    Me.Requery.InvokeOnClick()
                  End If
                End If
              End If
            End If
          Else
            ExpertisApp.GenerateMessage("Existen actualizaciones pendientes.", MessageBoxButtons.OK, MessageBoxIcon.Information)
          End If
        End If

      ElseIf CBool(.GetValue("NSerieObligatorio")) Then
        ' Serial branch with two cases: a line that already carries a Lote opens the serial-status
        ' view for its article, and a line with a warehouse but no Lote lets the user pick
        ' serials.
        If .Row <> -1 Then
          If Length(GridLineaAlbaran.GetValue("IDArticulo")) > 0 AndAlso Length(.GetValue("Lote")) > 0 Then


            FormNumerosSerieSituacion = New NSerieSituacion(CStr(.GetValue("IDArticulo")))
            FormNumerosSerieSituacion.ShowDialog()
          ElseIf Length(.GetValue("IDArticulo")) > 0 AndAlso Length(.GetValue("IDAlmacen")) > 0 AndAlso _
            Length(.GetValue("Lote")) = 0 Then

            ' Serials are picked only for reserved stock. The sign of QInterna sets up MSeries;
            ' when QInterna is zero, MSeries keeps whatever filters the previous call left.
            If .GetValue("EstadoStock") = enumavlEstadoStock.Reservado Then

              If .GetValue("QInterna") < 0 Then
                ' estamos en una nota de credito, las series pueden pasar a baja
                MSeries.ValorPorDefectoSeleccionEstado = "0"
                MSeries.Filtro.Clear()
                MSeries.Filtro.Add(New BooleanFilterItem("Baja", True))
                MSeries.ModoRecuentoSalidas = [Shared].ModoRecuentoSalidas.Ninguno
                MSeries.FiltroPorAlmacen = False
                MSeries.UsarColumnaSeleccion = True
              ' For a positive quantity, the Deposito note type selects available serials with
              ' default state "0" and no output count. Any other type uses state "4" and shows the
              ' count; both filter by warehouse.
              ElseIf .GetValue("QInterna") > 0 Then
                MSeries.Filtro.Clear()
                If CurrentRow("IDTipoAlbaran") = MUdtTipoAlbaran.Deposito Then
                  MSeries.ValorPorDefectoSeleccionEstado = "0"
                  MSeries.Filtro.Add(New BooleanFilterItem("Disponible", True))
                  MSeries.ModoRecuentoSalidas = [Shared].ModoRecuentoSalidas.Ninguno
                Else
                  MSeries.ValorPorDefectoSeleccionEstado = "4"
                  MSeries.Filtro.Add(New BooleanFilterItem("Disponible", True))
                  MSeries.ModoRecuentoSalidas = [Shared].ModoRecuentoSalidas.MostrarRecuento
                End If
                MSeries.FiltroPorAlmacen = True
                MSeries.UsarColumnaSeleccion = True
              End If


              ' NumerosDeSerie edits this cached table, so it must be set before the dialog
              ' returns.
              mDtGridLineas = CType(Me.GridLineaAlbaran.DataSource, DataTable)

              If Length(.GetValue("IDLineaAlbaran")) > 0 Then
                If MSeries.ShowDialog(CStr(.GetValue("IDLineaAlbaran"))) = DialogResult.OK Then
                  NumerosDeSerie()
                End If
              End If
            End If
          End If
        End If
      End If

    End With
  End Sub

  ''' <summary>
  ''' Fires when MLotes closes. It appends one lot row per returned StockData with a non-zero
  ''' quantity to the lot rows already stored for the current line, saves them, and refreshes the
  ''' form.
  ''' </summary>
  Private Sub mLotes_ReturningData(ByVal sender As Object, ByVal e As ReturningLoteDataEventArgs) Handles MLotes.ReturningData

    If e.DialogResult = DialogResult.OK Then
      Dim bLine As New AlbaranVentaLote
      Dim dtLotes As DataTable = bLine.Filter(New NumberFilterItem("IDLineaAlbaran", Me.GridLineaAlbaran.GetValue("IDLineaAlbaran")))
      If Not dtLotes Is Nothing Then
        Dim dtimp As New Filter
        For Each sd As StockData In CType(e.Lote, DesgloseBase).StockData
          If sd.Cantidad <> 0 Then
            ' A fresh AddNewForm row supplies the defaults, and its values are copied into dtLotes
            ' through ItemArray.
            Dim dr As DataRow = bLine.AddNewForm.Rows(0)
            dr("IDLineaAlbaran") = Me.GridLineaAlbaran.GetValue("IDLineaAlbaran")
            dr("Lote") = sd.Lote
            dr("Ubicacion") = sd.Ubicacion
            dr("QInterna") = sd.Cantidad
            dr("QInterna2") = sd.Cantidad2
            dtLotes.Rows.Add(dr.ItemArray)
          End If
        Next
        bLine.Update(dtLotes)
        RetrieveData(DataProviderActions.Refresh, Nothing, Nothing)

        ' Tracking rows are stored only when both warehouse management and tracking are on and
        ' MLotes returned tracking data.
        If Me.MBlnGestionBodega AndAlso Me.MBlnSeguimiento Then
          Dim dtSeguimiento As DataTable = e.Seguimiento

          If dtSeguimiento IsNot Nothing AndAlso dtSeguimiento.Rows.Count > 0 Then

            If (Not dtLotes Is Nothing) AndAlso (dtLotes.Rows.Count > 0) Then

              Dim bSeguimiento As New AlbaranVentaSeguimiento
              Dim dtNewSeguimiento As DataTable
              Dim drSeguimiento() As DataRow
              dtNewSeguimiento = bSeguimiento.AddNew
              ' Every lot row of the line is matched, including lots saved earlier. Each tracking
              ' row whose LoteRel equals the lot becomes a new row linked through IDLineaLote;
              ' missing text becomes an empty string and a missing Cantidad becomes 0.
              For Each dr As DataRow In dtLotes.Select
                drSeguimiento = dtSeguimiento.Select("LoteRel = '" & dr("Lote") & "'")
                If drSeguimiento.Length > 0 Then
                  For Each Seguimiento As DataRow In drSeguimiento
                    Dim newRow As DataRow = dtNewSeguimiento.NewRow
                    newRow("IDLineaLote") = dr("IDLineaLote")
                    newRow("Lote") = Nz(Seguimiento("Lote"), String.Empty)
                    newRow("IDArticulo") = Nz(Seguimiento("IDArticulo"), String.Empty)
                    newRow("IDAlmacen") = Nz(Seguimiento("IDAlmacen"), String.Empty)
                    newRow("Ubicacion") = Nz(Seguimiento("Ubicacion"), String.Empty)
                    newRow("NPallet") = Nz(Seguimiento("NPallet"), String.Empty)
                    newRow("Cantidad") = Nz(Seguimiento("Cantidad"), 0)
                    newRow("NDesde") = Nz(Seguimiento("NDesde"), DBNull.Value)
                    newRow("NHasta") = Nz(Seguimiento("NHasta"), DBNull.Value)
                    dtNewSeguimiento.Rows.Add(newRow)
                  Next
                End If
              Next
              ' Validation runs before the save, and the tracking held by MLotes is cleared only
              ' after both succeed.
              bSeguimiento.Validate(dtNewSeguimiento)
              bSeguimiento.Update(dtNewSeguimiento)
              MLotes.ClearSeguimiento()
            End If
          End If
        End If
      End If

    End If
  End Sub

  ''' <summary>
  ''' Passes the current line's IDLineaAlbaran to RemoveAt so the lot collection drops what was held
  ''' for this line when the dialog closes.
  ''' </summary>
  Protected Overridable Sub mLotes_CloseLotesDialog(ByVal sender As Object, ByVal e As System.EventArgs) Handles MLotes.CloseLotesDialog
    Me.MLotes.LoteCollection.RemoveAt(Me.GridLineaAlbaran.GetValue("IDLineaAlbaran"))
  End Sub

  Protected Overridable Sub AlbaranLoteUserDialogRecordsDeleted(ByVal sender As Object, ByVal e As EventArgs)
    RetrieveData(DataProviderActions.Refresh, Nothing, Nothing)
  End Sub

  ''' <summary>
  ''' Exits unless the line requires serials and has an IDLineaAlbaran. Otherwise it turns the
  ''' current line into one line per serial, splitting the amount evenly between them.
  ''' </summary>
  Protected Overridable Sub NumerosDeSerie()
    If Not CBool(Nz(Me.GridLineaAlbaran.GetValue("NSerieObligatorio"), False)) OrElse _
      Not Length(Me.GridLineaAlbaran.GetValue("IDLineaAlbaran")) > 0 Then
      Exit Sub
    End If

    Dim dtSerie As DataTable
    Dim dtGridNew As DataTable
    Dim drHasta As DataRow
    Dim i As Integer
    Dim dataRowCurrent As DataRowView
    Dim dr As DataRow

    ' The clone copies only the schema; it collects the split lines before they are merged back
    ' into mDtGridLineas.
    dtGridNew = CType(Me.GridLineaAlbaran.DataSource, DataTable).Clone
    dataRowCurrent = CType(GridLineaAlbaran.GetRow.DataRow, DataRowView)

    ' A positive QServida on a non-Deposito note takes the serials marked for removal. Every other
    ' case takes the serials selected in MSeries.
    If Me.GridLineaAlbaran.GetValue("QServida") > 0 AndAlso CurrentRow("IDTipoAlbaran") <> MUdtTipoAlbaran.Deposito Then
      dtSerie = Me.MSeries.SerieCollection.SeriesDeBajaFormatoDataTable(CStr(Me.GridLineaAlbaran.GetValue("IDLineaAlbaran")))
    Else
      dtSerie = Me.MSeries.SerieCollection.SeriesSeleccionadasFormatoDataTable(CStr(Me.GridLineaAlbaran.GetValue("IDLineaAlbaran")))
    End If

    Dim bdSerie As New BusinessData
    bdSerie("NSerieObligatorio") = True

    If Not dtSerie Is Nothing AndAlso dtSerie.Rows.Count > 0 Then
      Dim sln As New AlbaranVentaLinea
      Dim bd As New BusinessData(dataRowCurrent.Row)
      ' The Lote business rule is applied with the first serial so that dependent fields are
      ' recalculated. Every column is then written back into the current row, which marks it
      ' modified.
      bd = sln.ApplyBusinessRule("Lote", dtSerie.Rows(0)("NSerie"), bd, bdSerie)

      For Each dc As DataColumn In dataRowCurrent.Row.Table.Columns
        dataRowCurrent.Row(dc.ColumnName) = bd(dc.ColumnName)
      Next

      ' The amount is divided once before copying, so each serial line carries an equal share. For
      ' example, an Importe of 300 with 3 serials gives 100 on each line.
      dataRowCurrent("Importe") = dataRowCurrent("Importe") / dtSerie.Rows.Count
      dataRowCurrent("Lote") = dtSerie.Rows(0)("NSerie")

      For i = 0 To dtSerie.Rows.Count - 1
        If i > 0 Then
          drHasta = dtGridNew.NewRow
          drHasta.ItemArray = dataRowCurrent.Row.ItemArray
          ' Copies of the current row get a null IDLineaAlbaran so they are stored as new lines.
          ' Index 0 reuses the current row itself.
          drHasta("IDLineaAlbaran") = DBNull.Value

          Dim bd2 As New BusinessData(drHasta)
          bd2 = sln.ApplyBusinessRule("Lote", dtSerie.Rows(i)("NSerie"), bd2, bdSerie)

          For Each dc As DataColumn In drHasta.Table.Columns
            drHasta(dc.ColumnName) = bd2(dc.ColumnName)
          Next
        Else
          drHasta = dataRowCurrent.Row
        End If
        drHasta("Lote") = dtSerie.Rows(i)("NSerie")
        If dtSerie.Columns.Contains("Ubicacion") Then drHasta("Ubicacion") = dtSerie.Rows(i)("Ubicacion")
        drHasta("IDOperario") = dtSerie.Rows(i)("IDOperario")
        drHasta("IDEstadoActivo") = dtSerie.Rows(i)("IDEstadoActivo")
        ' Each serial line carries a quantity of one, keeping the sign: a positive QServida gives
        ' 1, and zero or a negative value gives -1. The sign check still holds at later indexes
        ' because index 0 keeps the sign.
        drHasta("QServida") = IIf(dataRowCurrent("QServida") > 0, 1, -1)
        drHasta("QInterna") = IIf(dataRowCurrent("QServida") > 0, 1, -1)
        If i > 0 Then
          dtGridNew.Rows.Add(drHasta.ItemArray)
        Else
          ' The first row is taken with ImportRow, which also copies its row state; the other rows
          ' are added fresh from their values.
          drHasta.BeginEdit()
          drHasta.EndEdit()
          dtGridNew.ImportRow(drHasta)
        End If
      Next

      ' Falls back to the grid's own table when Desglose did not cache one.
      If mDtGridLineas Is Nothing Then
        mDtGridLineas = CType(Me.GridLineaAlbaran.DataSource, DataTable)
      End If

      If Not mDtGridLineas Is Nothing AndAlso mDtGridLineas.Rows.Count > 0 Then
        For Each dr In dtGridNew.Select
          ' Only the original line among the Added or Modified rows of this article is removed,
          ' so the split lines from dtGridNew take its place.
          Dim dvr() As DataRow = mDtGridLineas.Select("IDArticulo = '" & dr("IDArticulo") & "'", "", DataViewRowState.Added Or DataViewRowState.ModifiedCurrent)
          If dvr.Length > 0 Then
            For Each d As DataRow In dvr
              If d Is dataRowCurrent.Row Then d.Delete()
            Next
          End If
        Next
      End If

      ' All split lines, including the one built from the original row, are appended to the cached
      ' table as new rows.
      For Each dr In dtGridNew.Select
        mDtGridLineas.Rows.Add(dr.ItemArray)
      Next
    End If

    ' The grid is rebound to the edited table, and the serial collection is emptied so the next
    ' selection starts clean.
    Me.GridLineaAlbaran.DataSource = mDtGridLineas
    Me.MSeries.SerieCollection.Clear()
  End Sub
End Class
