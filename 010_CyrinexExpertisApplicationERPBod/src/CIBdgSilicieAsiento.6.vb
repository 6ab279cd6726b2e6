' Drives a search form over SILICIE movement entries and several grids tied to the selected entry.
' Before each query, the filter controls are turned into filter items, and the query is cancelled
' if mandatory data is missing. After the query, totals are reloaded. Selecting a row in the main
' grid requeries GridEstados by IDAsiento and reloads both detail views, while rows are coloured
' by their EstadoEnvio. The visibility of the totals panel is saved to a text file under the
' user's AppData when the form closes and read back once through mblnSizeConfigured. With Option
' Compare Text, string comparisons here, such as column keys, ignore case.
Option Compare Text
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BodegaSilicie
Imports Cyrinex.Expertis.Business.BodegaModelos
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports System.Windows.Forms
Imports System.Drawing
Imports Janus.Windows.UI.CommandBars
Imports Janus.Windows.UI.Dock
Imports Janus.Windows.GridEX
Imports System.IO

Partial Public Class CIBdgSilicieAsiento
  Inherits CIMnto

#Region "Eventos de inicialización"
  ''' <summary>
  ''' Formatea el grid de detalle de agregados
  ''' </summary>
  ''' <remarks>Esto es necesario pq el designLayout de gridDetalleAgregado esta mal puesto en el 
  ''' diseñador y así lo lee el Expertis.com</remarks>
  Protected Overridable Sub FormateaGrdDetalleAgregado()
    ' The view and layout are copied from the main Grid, so the detail grid shows the same columns
    ' as the entries it aggregates. The two check columns inherited from that layout are then
    ' hidden and removed, so the detail grid offers no per-row checking.
    GridDetalleAgregado.ViewName = Grid.ViewName
    GridDetalleAgregado.DesignTimeLayout = Grid.DesignTimeLayout
    With GridDetalleAgregado
      DirectCast(.Columns("Expertis.CheckValue"), Janus.Windows.GridEX.GridEXColumn).Visible = False
      DirectCast(.Columns("Expertis.check"), Janus.Windows.GridEX.GridEXColumn).Visible = False
      .Columns.Remove("Expertis.CheckValue")
      .Columns.Remove("Expertis.check")
    End With
  End Sub

#End Region

#Region "Eventos Formulario CIBdgSilicieAsiento"
  Protected Overridable Sub CIBdgSilicieAsiento_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterClearing
    ' Runs before the filter controls are emptied; LoadInitFilterCriteria reloads them afterwards
    ' in FilterCleared.
    CleanFilterCriteria()
  End Sub

  ''' <summary>
  ''' Vuelve a cargar los componentes del filtro.
  ''' </summary>
  ''' <param name="sender">Control que lanza este evento.</param>
  ''' <param name="e">Argumentos del evento.</param>
  Protected Overridable Sub CIBdgSilicieAsiento_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
    LoadInitFilterCriteria()
  End Sub

  Protected Overridable Sub CIBdgSilicieAsiento_QueryExecuted(ByVal sender As Object, ByRef e As QueryExecutedEventArgs) Handles Me.QueryExecuted
    ' Totals are rebuilt only after a query has finished, so they always reflect the rows just
    ' loaded.
    CargarGridTotales()
  End Sub

  Protected Overridable Sub CIBdgSilicieAsiento_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) Handles Me.QueryExecuting
    ' When DatosObligatoriosIndicados returns False, the whole query is cancelled and no filter
    ' item is added.
    If DatosObligatoriosIndicados() Then
      ' Adds an IsNullFilterItem on IDAsientoAgregado ahead of every user criterion.
      e.Filter.Add(New IsNullFilterItem("IDAsientoAgregado", True))
      e.Filter.Add("IDModelo", , advIDModelo.Value)
      e.Filter.Add("NIFEs", , txtNif.Text)
      e.Filter.Add("SYNOLOREs", , cboSynolor.Value)
      ' Both date bounds are inclusive and compared with FilterType.DateOnly. For example, Desde
      ' 01/03 to Hasta 31/03 keeps movements on both end days, whatever their time.
      e.Filter.Add("FechaMovimiento", FilterOperator.GreaterThanOrEqual, cbxFechaMovimientoDesde.Value, FilterType.DateOnly)
      e.Filter.Add("FechaMovimiento", FilterOperator.LessThanOrEqual, cbxFechaMovimientoHasta.Value, FilterType.DateOnly)
      e.Filter.Add("EstadoEnvio", , cboEstadoEnvio.Value)
      ' Two separate NotEqual items let the user exclude up to two send states at once.
      e.Filter.Add("EstadoEnvio", FilterOperator.NotEqual, cboEstadoEnvioDistinto.Value)
      e.Filter.Add("EstadoEnvio", FilterOperator.NotEqual, cboEstadoEnvioDistinto2.Value)
      e.Filter.Add("TipoMovimiento", , advTipoMovimiento.Value)
      e.Filter.Add("CodigoNC", , advCodigoNC.Text)
      ' The reference is matched with a LikeFilterItem, and only when some text was typed.
      If [Global].Length(txtRefProducto.Text) > 0 Then
        e.Filter.Add(New LikeFilterItem("RefProducto", txtRefProducto.Text))
      End If
      ' This combo is tri-state. Nothing is mapped by Nz to NoDefinida, and NoDefinida adds no
      ' filter. Any other value is compared as a number against EsAgregado.
      If [Global].Nz(cboAgregado.Value, enumBoolean.NoDefinida) <> enumBoolean.NoDefinida Then
        e.Filter.Add("EsAgregado", , cboAgregado.Value, FilterType.Numeric)
      End If

      e.Filter.Add("NumAsiento", , txtNumAsiento.Text)
      e.Filter.Add("NumAsientoPrevioConjunto", , txtNumAsientoPrevioConjunto.Text)
      e.Filter.Add("NumRefInterno", , txtNumRefInterno.Text)
      e.Filter.Add("NumOpTransformacion", , txtNumOpTransformacion.Text)
      e.Filter.Add("NDocumento", , txtDocumento.Text)
      e.Filter.Add("IDArticulo", , AdvIDArticulo.Value)
      e.Filter.Add("IDTipo", , AdvTipo.Value)
      e.Filter.Add("IDFamilia", , AdvFamilia.Value)
      e.Filter.Add("IDSubfamilia", , advSubFamilia.Value)
      e.Filter.Add("ClaveDeclaracion", , AdvClaveDeclaracion.Value)
      e.Filter.Add("IDEstado", , cbxEstado.Value)
      ' Uses the same tri-state rule as the aggregate combo, here on Activo.
      If [Global].Nz(cbxActivo.Value, enumBoolean.NoDefinida) <> enumBoolean.NoDefinida Then
        e.Filter.Add("Activo", , cbxActivo.Value, FilterType.Numeric)
      End If

      e.Filter.Add("IDAnada", , advAnada.Value)
      e.Filter.Add("IDColorVino", , advColor.Value)
      e.Filter.Add("IDMarcaComercial", , advMarca.Value)
      e.Filter.Add("IDCategoriaVino", , advCategoria.Value)
      e.Filter.Add("IDFormato", , advFormato.Value)
      e.Filter.Add("IDEmpresa", , advEmpresa.Value)
      e.Filter.Add("IDCliente", , AdvIDCliente.Value)
      e.Filter.Add("IDTipoCliente", , AdvIDTipoCliente.Value)
    Else
      e.Cancel = True
    End If
  End Sub

  Protected Overridable Sub CIBdgSilicieAsiento_RecordChecked(ByVal sender As Object, ByVal e As Expertis.Engine.UI.CheckedEventArgs) Handles Me.RecordChecked
    CargarGridAgregados()
  End Sub

  Protected Overridable Sub CIBdgSilicieAsiento_AllRecordChecked(ByVal sender As Object, ByVal e As Expertis.Engine.UI.AllCheckedEventArgs) Handles Me.AllRecordChecked
    CargarGridAgregados()
  End Sub

  Protected Overridable Sub CIBdgSilicieAsiento_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    GeneralSilicie.SaveSizePanel(Me.MyAdditionalPanel.Width, cnNAME_CONTROL)
    SaveMostrarOcultarTotales()
  End Sub
#End Region

#Region "Eventos controles del formulario CIBdgSilicieAsiento"

  Protected Overridable Sub Grid_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.SelectionChanged
    ' GridEstados is only requeried once the form is loaded. The two detail loads below run on
    ' every selection change.
    If mIsLoaded Then
      Me.GridEstados.CancelData()
      Dim filter As New Filter()
      ' CancelData has already emptied GridEstados, so with no rows or no IDAsiento the state grid
      ' stays empty.
      If Me.Grid.RecordCount > 0 AndAlso Grid.Value("IDAsiento") IsNot Nothing Then
        filter.Add(New FilterItem("IDAsiento", FilterOperator.Equal, Me.Grid.GetValue("IDAsiento")))
        Me.GridEstados.ReQuery(filter)
        If (Me.GridEstados.RecordCount > 0) Then
          ' Positions on the first state row so that a current row exists for MostrarTextoError.
          Me.GridEstados.Row = 0
        End If
      End If
    End If
    Me.LoadAsientoDetalle()
    Me.LoadDetalleAgregados()
  End Sub

  Protected Overridable Sub Grid_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Grid.MouseUp, GridDetalleAgregado.MouseUp
    If (e.Button = Windows.Forms.MouseButtons.Right) Then
      ' Both grids share this handler, so the action visibility is adjusted for whichever grid was
      ' right-clicked.
      VisibilidadAccionesGrid(DirectCast(sender, Grid))
    End If
  End Sub

  Protected Overridable Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As RowLoadEventArgs) Handles Grid.FormattingRow
    If (e.Row.RowType = RowType.Record) Then
      ' Rows presented with errors, or cancelled with errors, get the cancellation style.
      ' Correctly presented rows get the presented style, and every other state keeps the grid's
      ' default style.
      If CInt(e.Row.Cells("EstadoEnvio").Value) = SilicieEstadoEnvioMvto.Presentado_Con_Errores OrElse CInt(e.Row.Cells("EstadoEnvio").Value) = SilicieEstadoEnvioMvto.Presentacion_Anulada_Con_Errores Then
        e.Row.RowStyle = Me.Grid.FormatStyles("FormatStyleAnulacion")
      ElseIf (CInt(e.Row.Cells("EstadoEnvio").Value) = SilicieEstadoEnvioMvto.Presentado_Correctamente) Then
        e.Row.RowStyle = Me.Grid.FormatStyles("FormatStylePresentado")
      End If
    End If
  End Sub

  Protected Overridable Sub GridEstados_FormattingRow(ByVal sender As Object, ByVal e As RowLoadEventArgs) Handles GridEstados.FormattingRow
    AplicarFormatoError(CType(sender, Grid), e)
  End Sub

  Protected Overridable Sub GridEstados_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridEstados.Click
    Dim gColumn As GridEXColumn = Me.GridEstados.ColumnFromPoint()
    Dim area As GridArea
    Dim strKeyColumn As String

    ' ColumnFromPoint and HitTest are checked together, so only clicks on a data cell count, not
    ' clicks on headers or empty space.
    If gColumn IsNot Nothing Then
      area = Me.GridEstados.HitTest()
      If area = GridArea.Cell Then
        strKeyColumn = gColumn.Key
        If strKeyColumn IsNot Nothing _
         AndAlso (strKeyColumn = "IconEstado" Or strKeyColumn = "DescripcionError") Then
          Me.MostrarTextoError(GridEstados)
        End If
      End If
    End If
  End Sub

  Protected Overridable Sub MostrarTotales_Click(ByVal sender As Object, ByVal e As CommandEventArgs) Handles MostrarTotales.Click
    If Not DesignMode Then
      ' MostrarOcultarTotales toggles the totals and returns the icon for the new state, which is
      ' then set on the command.
      Me.UiCommandManager1.Commands("MostrarTotales").Icon = MostrarOcultarTotales()
    End If
  End Sub

  Protected Overridable Sub cboSynolor_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSynolor.ValueChanged
    ' The actions and the internal reference numbers depend on the selected SYNOLOR.
    ActiveExecuteActions()
    LoadNumeroReferenciaInterno()
  End Sub


  Protected Overridable Sub chkVerDetalle_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkVerDetalle.CheckedChanged
    Me.LoadAsientoDetalle()
  End Sub

  Protected Overridable Sub advTipoMovimiento_NotInList(ByVal sender As Object, ByVal e As Expertis.Engine.UI.NotInListEventArgs) Handles advTipoMovimiento.NotInList
    ' Rejects typed values that are not in the lookup list.
    e.Cancel = True
  End Sub

  Protected Overridable Sub advTipoMovimiento_SetPredefinedFilter(ByVal sender As Object, ByVal e As Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advTipoMovimiento.SetPredefinedFilter

    ' Restricts the movement-type lookup to entries whose IDLista is ADSITIMO.
    e.Filter.Add("IDLista", "ADSITIMO")
  End Sub

  Protected Overridable Sub advCodigoNC_NotInList(ByVal sender As Object, ByVal e As Expertis.Engine.UI.NotInListEventArgs) Handles advCodigoNC.NotInList
    e.Cancel = True
  End Sub

  Protected Overridable Sub advIDModelo_NotInList(ByVal sender As Object, ByVal e As Expertis.Engine.UI.NotInListEventArgs) Handles advIDModelo.NotInList
    e.Cancel = True
  End Sub

  Protected Overridable Sub advIDModelo_SetPredefinedFilter(ByVal sender As Object, ByVal e As Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIDModelo.SetPredefinedFilter
    ' The items are joined with Or, so a model matches if its classification is any of the four
    ' listed.
    Dim filterAdv As New Filter(FilterUnionOperator.Or)
    filterAdv.Add("IDClasificacionModelo", enumBdgClasificacionModelo.UMC)
    filterAdv.Add("IDClasificacionModelo", enumBdgClasificacionModelo.UPS)
    filterAdv.Add("IDClasificacionModelo", enumBdgClasificacionModelo.PRVPEA_1)
    filterAdv.Add("IDClasificacionModelo", enumBdgClasificacionModelo.PRVPEA_2)
    e.Filter.Add(filterAdv)
  End Sub

  Protected Overridable Sub AdvIDArticulo_SetPredefinedFilter(ByVal sender As Object, ByVal e As Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDArticulo.SetPredefinedFilter
    ' The article lookup is narrowed step by step by whichever of type, family and subfamily are
    ' already chosen.
    If [Global].Length(AdvTipo.Value) > 0 Then
      e.Filter.Add("IDTipo", AdvTipo.Value)
    End If
    If [Global].Length(AdvFamilia.Value) > 0 Then
      e.Filter.Add("IDFamilia", AdvFamilia.Value)
    End If
    If [Global].Length(advSubFamilia.Value) > 0 Then
      e.Filter.Add("IDSubFamilia", advSubFamilia.Value)
    End If
  End Sub

  Protected Overridable Sub AdvFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvFamilia.SetPredefinedFilter
    If [Global].Length(AdvTipo.Value) > 0 Then
      e.Filter.Add("IDTipo", AdvTipo.Value)
    End If
  End Sub

  Protected Overridable Sub advSubFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advSubFamilia.SetPredefinedFilter
    If [Global].Length(AdvTipo.Value) > 0 Then
      e.Filter.Add("IDTipo", AdvTipo.Value)
    End If
    ' A nonzero length converts to True, so this test works the same as the "> 0" checks above.
    If [Global].Length(AdvFamilia.Value) Then
      e.Filter.Add("IDFamilia", AdvFamilia.Value)
    End If
  End Sub

  Protected Overridable Sub PredeterminarMostrarOcultarTotales(ByVal strMostrarOcultarTotales As String)
    ' Only a non-empty stored value that converts to False runs the toggle once. An empty value or
    ' "True" just sets the icon without toggling. A value CBool cannot parse throws, and that
    ' exception is swallowed by GetMostrarOcultarTotales.
    If [Global].Length(strMostrarOcultarTotales) > 0 AndAlso Not CBool(strMostrarOcultarTotales) Then
      Me.UiCommandManager1.Commands("MostrarTotales").Icon = MostrarOcultarTotales()

    Else
      Me.UiCommandManager1.Commands("MostrarTotales").Icon = MostrarOcultarTotalesIcono()
    End If
  End Sub

  Public Overridable Sub GetMostrarOcultarTotales()
    Try
      ' Runs once per form. The flag is set only after a successful read, or when the file does
      ' not exist, so an exception before that leaves it False and a later call tries again.
      If Not mblnSizeConfigured Then
        ' The default folder is AppData\Cyrinex\Expertis\BdgSilicie, the same one
        ' SaveMostrarOcultarTotales writes to. The file is named after cnNAME_CONTROL, so each
        ' form keeps its own setting.
        If [Global].Length(mstrRuta) = 0 Then _
         mstrRuta = Path.Combine(System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Cyrinex\Expertis\BdgSilicie")

        Dim slvPath As String = Path.Combine(mstrRuta, cnNAME_CONTROL + ".BdgMostrarOcultarTotales.txt")
        If File.Exists(slvPath) Then
          Dim stm As StreamReader
          stm = New StreamReader(slvPath)
          Try
            ' Only the first line is read; it holds what CStr wrote on save.
            Dim strMostrarOcultarTotales As String = stm.ReadLine
            PredeterminarMostrarOcultarTotales(strMostrarOcultarTotales)
          Finally
            ' The reader is closed in Finally, so the file is released even if applying the value
            ' throws.
            stm.Close()
          End Try
        End If
        mblnSizeConfigured = True
      End If
    Catch ex As Exception
    End Try

  End Sub


  Protected Overridable Sub SaveMostrarOcultarTotales()
    If [Global].Length(mstrRuta) = 0 Then _
      mstrRuta = Path.Combine(System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Cyrinex\Expertis\BdgSilicie")

    ' Creates the settings folder on first save, because File.CreateText does not create missing
    ' directories.
    If Not Directory.Exists(mstrRuta) Then _
        Directory.CreateDirectory(mstrRuta)


    Dim slvPath As String = Path.Combine(mstrRuta, cnNAME_CONTROL + ".BdgMostrarOcultarTotales.txt")

    ' CreateText overwrites any earlier file, so only the latest visibility is kept.
    Dim stmWriter As StreamWriter = File.CreateText(slvPath)
    ' CStr of a Boolean gives "True" or "False", which CBool reads back on the next load. This
    ' save runs from FormClosing, right after the panel width is saved under the same
    ' cnNAME_CONTROL key.
    Dim strMostrarOcultarTotales As String = CStr(Me.fraEstados.Visible)
    stmWriter.WriteLine(strMostrarOcultarTotales)
    stmWriter.Close()

  End Sub

#End Region

End Class
