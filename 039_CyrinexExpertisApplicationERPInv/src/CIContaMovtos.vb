' Drives a stock-movement accounting query screen. It filters stock movement lines by article,
' warehouse, lot, dates, type and accounting status, and shows them in a grid. The user can send
' checked lines to an accounting simulation or to un-posting. On load it reads ERP parameters
' first, because the dual-unit and multiple-accounting flags it stores decide which grid columns
' and status options appear; it then registers actions and applies the default filter. The
' QueryExecuting handler turns the filter controls into the query, QueryExecuted and some header
' clicks re-sort the result by date and line descending, and both posting actions re-query through
' Execute once their child form finishes.
Option Compare Text
Option Strict Off
Option Explicit On 

Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General

Public Class CIContaMovtos

#Region " Declarations "

  ''' <summary>
  ''' These keys double as captions, and cnABRIR_ALBARAN is also the key Grid_MouseUp uses to show
  ''' or hide the context command, so a rename has to keep both uses in step.
  ''' </summary>
  Protected Const cnABRIR_ARTICULO As String = "Abrir Artículo"
  Protected Const cnABRIR_ALBARAN As String = "Abrir Albarán"
  Protected Const cnABRIR_MOVIMIENTO As String = "Abrir Movimiento"
  Protected Const cnCONTABILIZAR_MOVIMIENTOS As String = "Contabilizar Movimientos"
  Protected Const cnDESCONTABILIZAR_MOVIMIENTOS As String = "Descontabilizar Movimientos"
  ''' <summary>
  ''' Set in LoadERPData from the dual-unit stock parameter; SettingDobleUnidad uses it to show or
  ''' hide the second-unit quantity columns.
  ''' </summary>
  Protected mblnStkDobleUnidad As Boolean

  ''' <summary>
  ''' Set in LoadERPData before LoadEnums reads it. When False, the NIIF and tax-terminology status
  ''' options are filtered out of the combo, and QueryExecuting leaves out the tax pending group.
  ''' </summary>
  Protected mblnContabilidadMultiple As Boolean

#End Region

#Region " Form "

  Protected Overridable Sub CIContaMovtos_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
    ' Data loading is skipped in the designer. LoadERPData must run before LoadEnums, because
    ' LoadEnums and SettingDobleUnidad read the flags it sets.
    If Not Me.DesignMode Then

      'cargar datos de ERP
      Call LoadERPData()

      'Cargar enumerados
      Call LoadEnums()

      'Cargar acciones
      Call LoadFormActions()

      'Cargar acciones del Grid
      Call LoadGridActions()

      'Cargar Parámetros del formulario
      Call LoadFormParams()

      'Ininicialización por defectos del Filtro
      Call InitFilterCriteria()

    End If

  End Sub

  Protected Overridable Sub LoadEnums()

    'Enumerado para el filtro
    Me.cboContabilizado.DataSource = EnumData.EnumView("enumContabilizadoTodos")

    If Not Me.mblnContabilidadMultiple Then
      ' The RowFilter keeps only this enum's rows and drops the two values tied to multiple
      ' accounting, so they cannot be picked when that parameter is off.
      CType(Me.cboContabilizado.DataSource, DataView).RowFilter = "Name = 'enumContabilizadoTodos' AND Value <> " & CType(enumContabilizadoTodos.cnTerminologiaTributaria, Integer) & " AND Value <> " & CType(enumContabilizadoTodos.cnNormativaNIIF, Integer)
    End If

    'Enumerado para el Grid
    EnumData.PopulateValueList("enumContabilizado", Me.Grid.Columns("Contabilizado"))

  End Sub

  Protected Overridable Sub LoadERPData()
    Dim P As New Parametro
    Me.mblnStkDobleUnidad = P.GestionDobleUnidad()
    Me.mblnContabilidadMultiple = P.ContabilidadMultiple()
    Call SettingDobleUnidad()
  End Sub

  Protected Overridable Sub LoadFormActions()

    Me.FormActions.Add(cnCONTABILIZAR_MOVIMIENTOS, New ActionProcedure(AddressOf AccionContabilizarMovimientos))
    Me.FormActions.Add(cnDESCONTABILIZAR_MOVIMIENTOS, New ActionProcedure(AddressOf AccionDescontabilizarMovimientos))

  End Sub

  Protected Overridable Sub LoadGridActions()

    Me.Grid.Actions.Add(cnABRIR_MOVIMIENTO, New ActionProcedure(AddressOf AccionVerMovimiento), ExpertisApp.GetIcon("xMovimStock.ico", Nothing))
    Me.Grid.Actions.Add(cnABRIR_ARTICULO, New ActionProcedure(AddressOf AccionVerArticulo), ExpertisApp.GetIcon("xArticulos.ico", Nothing))
    Me.Grid.Actions.Add(cnABRIR_ALBARAN, New ActionProcedure(AddressOf AccionVerAlbaran))

  End Sub

  Protected Overridable Sub LoadFormParams()

    If Not IsNothing(Me.Params) Then
      ' Params is honoured only as a Hashtable carrying IDArticulo and IDAlmacen; any other type
      ' is ignored. When it is present, the query runs at once with those two fields filled in.
      If TypeOf (Params) Is Hashtable Then
        Dim ht As Hashtable = CType(Me.Params, Hashtable)
        Articulo.Text = CType(ht("IDArticulo"), String)
        Almacen.Text = CType(ht("IDAlmacen"), String)

        Call Execute()
      End If
    End If

  End Sub
#End Region

#Region " Doble Unidad "

  Protected Overridable Sub SettingDobleUnidad()
    If Me.Grid.Columns.Contains("Cantidad2") Then
      Me.Grid.Columns("Cantidad2").Visible = mblnStkDobleUnidad
      ' Places Cantidad2 right after Acumulado. The next block places Acumulado2 right after
      ' Cantidad2, so the second-unit pair sits beside the first-unit totals.
      Me.Grid.Columns("Cantidad2").Position = Me.Grid.Columns("Acumulado").Position + 1
    End If
    If Me.Grid.Columns.Contains("Acumulado2") Then
      Me.Grid.Columns("Acumulado2").Visible = mblnStkDobleUnidad
      Me.Grid.Columns("Acumulado2").Position = Me.Grid.Columns("Cantidad2").Position + 1
    End If
  End Sub
#End Region

#Region " ContabilidadMultiple "

  ''' <summary>
  ''' Applies the same combo restriction as LoadEnums and also sets the visibility of the tax
  ''' pending column. It relies on cboContabilizado already holding the DataView set in LoadEnums.
  ''' </summary>
  Protected Overridable Sub SettingContabilidadMultiple()

    If Me.Grid.Columns.Contains("QPdteContabilizarTrib") Then
      Me.Grid.Columns("QPdteContabilizarTrib").Visible = mblnContabilidadMultiple
    End If

    If Not mblnContabilidadMultiple Then
      CType(Me.cboContabilizado.DataSource, DataView).RowFilter = "Name = 'enumContabilizadoTodos' AND Value <> " & CType(enumContabilizadoTodos.cnTerminologiaTributaria, Integer) & " AND Value <> " & CType(enumContabilizadoTodos.cnNormativaNIIF, Integer)
    End If

  End Sub

#End Region

#Region " Init "
  ''' <summary>
  ''' Defaults are unposted movements only, with a non-zero price only. They are also reapplied when
  ''' the user clears the filter.
  ''' </summary>
  Protected Overridable Sub InitFilterCriteria()

    Me.cboContabilizado.Value = enumContabilizadoTodos.NoContabilizados
    Me.chkPrecioDistinto0.Checked = True

  End Sub
#End Region

#Region " Acciones "

#Region " Contabilizar Movimientos "

  Protected Overridable Sub AccionContabilizarMovimientos()
    Dim bAlguno As Boolean
    ' Collects the ids of checked lines that are still postable and opens the accounting
    ' simulation for them. Lines already fully posted are reported once and left out.
    If Me.Grid.CheckedRecordsCount > 0 Then
      Dim dtChecked As DataTable = Me.Grid.CheckedRecords
      Dim aLineas() As Integer = New Integer() {}
      For Each dtr As DataRow In dtChecked.AsEnumerable
        ' A line goes in when its status is not Contabilizado, or when either pending quantity
        ' (NIIF or tax) is present and non-zero. For example, a Contabilizado line with
        ' QPdteContabilizarNIIF = 5 still goes in, while one whose pending values are both empty
        ' or 0 counts as already posted.
        If Nz(dtr.Item("Contabilizado"), enumContabilizado.NoContabilizado) <> enumContabilizado.Contabilizado OrElse (Length(dtr.Item("QPdteContabilizarNIIF")) > 0 AndAlso dtr.Item("QPdteContabilizarNIIF") <> 0) OrElse (Length(dtr.Item("QPdteContabilizarTrib")) > 0 AndAlso dtr.Item("QPdteContabilizarTrib") <> 0) Then
          ' Grows the array by one slot. At length 0, ReDim Preserve aLineas(0) gives one slot at
          ' index 0, which the next line fills.
          ReDim Preserve aLineas(aLineas.Length)
          aLineas(aLineas.Length - 1) = dtr.Item("IDLineaMovimiento")
        Else
          bAlguno = True
        End If
      Next
      If bAlguno Then ExpertisApp.GenerateMessage("Algunos Movimientos ya están contabilizados, estos no entrarán en el proceso.", MessageBoxButtons.OK, MessageBoxIcon.Information)
      If aLineas.Count > 0 Then
        ' The line ids go to the CISIMUCONT simulation form, opened with this form as owner. The
        ' grid is refreshed when that form closes, not here.
        Dim oData As New DataSimulacionContableInfoStocks(enumTipoContabilizacion.cnContabilizacionStocks, aLineas)
        oData.Caption = ExpertisApp.Traslate("Simulación Contable - MOVIMIENTOS STOCK -")
        Dim frm As Form = Cyrinex.Expertis.Engine.UI.ExpertisApp.OpenForm("CISIMUCONT", Nothing, oData, Me)
        AddHandler frm.Closed, AddressOf FrmActionClosed
      Else
        Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("No hay Movimientos para contabilizar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
      End If
    Else
      Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("No hay Movimientos para contabilizar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End If

  End Sub

  Protected Overridable Sub FrmActionClosed(ByVal sender As Object, ByVal e As EventArgs)
    ' The handler detaches itself first, so the refresh runs once per simulation form opened.
    RemoveHandler CType(sender, Form).Closed, AddressOf FrmActionClosed
    Call Execute()
  End Sub

#End Region

#Region " Descontabilizar Movimientos "

  Protected Overridable Sub AccionDescontabilizarMovimientos()
    Dim bAlguno As Boolean
    If Me.Grid.CheckedRecordsCount > 0 Then
      Dim dtChecked As DataTable = Me.Grid.CheckedRecords
      Dim aLineas As New List(Of Object)
      For Each dtr As DataRow In dtChecked.AsEnumerable
        ' Only posted lines that are not inventory or closing-inventory movements qualify. A
        ' posted inventory line is skipped without any message; the warning is raised only for
        ' lines whose status is NoContabilizado.
        If Nz(dtr.Item("Contabilizado"), enumContabilizado.NoContabilizado) <> enumContabilizado.NoContabilizado AndAlso dtr.Item("IDTipoMovimiento") <> enumTipoMovimiento.Inventario AndAlso dtr.Item("IDTipoMovimiento") <> enumTipoMovimiento.InventarioCierre Then
          ' Contains keeps each line id once, even if several checked rows carry the same id.
          If Not aLineas.Contains(dtr.Item("IDLineaMovimiento")) Then aLineas.Add(dtr.Item("IDLineaMovimiento"))
        Else
          If Nz(dtr.Item("Contabilizado"), enumContabilizado.NoContabilizado) = enumContabilizado.NoContabilizado Then bAlguno = True
        End If
      Next
      If bAlguno Then ExpertisApp.GenerateMessage("Algunos Movimientos ya están descontabilizados, estos no entrarán en el proceso.", MessageBoxButtons.OK, MessageBoxIcon.Information)
      If aLineas.Count > 0 Then
        Dim f As New frmDescontabilizar
        f.LineasMovimiento = aLineas
        ' frmDescontabilizar is modal. The grid is re-queried only when it returns OK, so a cancel
        ' leaves the current rows and checks as they are.
        If f.ShowDialog = DialogResult.OK Then
          Call Execute()
        End If
      Else
        Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("No hay Movimientos para descontabilizar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
      End If

    Else
      Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("No hay Movimientos para descontabilizar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End If
  End Sub

#End Region

#Region " Ver Movimiento "

  Protected Overridable Sub AccionVerMovimiento()
    Dim frmName As String = "MSTOCK"
    Dim filter As New Hashtable
    ' The movement id is passed as a Hashtable in the params argument, not as a filter item.
    filter("IDMovimiento") = Me.Grid.Value("IDMovimiento")
    ' An MSTOCK form that is already open is closed first, so the form reopens on the selected
    ' movement.
    If ExpertisApp.IsFormOpen(frmName) Then
      ExpertisApp.CloseForm(frmName)
    End If
    ExpertisApp.OpenForm(frmName, Nothing, filter, Nothing)
  End Sub

#End Region

#Region " Ver Artículo "

  Protected Overridable Sub AccionVerArticulo()
    Dim frmName As String = "MARTICULO"
    ' Nothing opens when the current row has no article.
    If Length(Me.Grid.GetValue("IDArticulo")) > 0 Then
      If ExpertisApp.IsFormOpen(frmName) Then
        ExpertisApp.CloseForm(frmName)
      End If
      ExpertisApp.OpenForm(frmName, New StringFilterItem("IDArticulo", Me.Grid.GetValue("IDArticulo")), Nothing, Nothing)
    End If

  End Sub

#End Region

#Region " Ver Albarán "

  Protected Overridable Sub AccionVerAlbaran()
    Dim r As Janus.Windows.GridEX.GridEXRow = Me.Grid.GetRow

    If Not r Is Nothing Then
      Dim frmNameABC As String = "MALBC"
      Dim frmNameAB As String = "MALB"
      Dim frmTarget As String = ""
      ' Concatenating with String.Empty turns a DBNull cell into an empty string, so the length
      ' check below can reject it.
      Dim idAlbaran As String = CType(r.Cells("IDDocumento").Value & String.Empty, String)

      If Length(idAlbaran) = 0 Then
        ExpertisApp.GenerateMessage("No se puede mostrar el Albarán porque el movimiento no tiene asignado un Nº de documento.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Exit Sub
      End If
      ' Purchase entries open MALBC and sales exits open MALB. Grid_MouseUp offers this command
      ' only for these two movement types.
      If r.Cells("IDTipoMovimiento").Value = enumTipoMovimiento.EntradaCompra Then
        frmTarget = frmNameABC
      ElseIf r.Cells("IDTipoMovimiento").Value = enumTipoMovimiento.SalidaVenta Then
        frmTarget = frmNameAB
      End If

      If ExpertisApp.IsFormOpen(frmTarget) Then
        ExpertisApp.CloseForm(frmTarget)
      End If
      ExpertisApp.OpenForm(frmTarget, New StringFilterItem("IDAlbaran", idAlbaran), Nothing, Nothing)

    End If
  End Sub

#End Region

#End Region

#Region " Grid "

  Protected Overridable Sub Grid_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Grid.MouseUp
    If e.Button = System.Windows.Forms.MouseButtons.Right Then
      If Me.Grid.RecordCount > 0 Then
        ' The command is hidden first and shown again only if the current row is a purchase entry
        ' or a sales exit, so the albarán command appears for just those types.
        Me.Grid.UiCommandManager1.Commands(cnABRIR_ALBARAN).Visible = Janus.Windows.UI.InheritableBoolean.False
        If Me.Grid.Value("IDTipoMovimiento") = enumTipoMovimiento.EntradaCompra Or Me.Grid.Value("IDTipoMovimiento") = enumTipoMovimiento.SalidaVenta Then
          Me.Grid.UiCommandManager1.Commands(cnABRIR_ALBARAN).Visible = Janus.Windows.UI.InheritableBoolean.True
        End If
      End If
    End If
  End Sub

  Protected Overridable Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
    ' Any status other than NoContabilizado gets fmtContabilizado. If a NIIF or tax pending
    ' quantity is present and non-zero, fmtContabilizadoProd replaces it, marking posted lines
    ' that still have a pending amount.
    If Nz(e.Row.Cells("Contabilizado").Value, enumContabilizado.NoContabilizado) <> enumContabilizado.NoContabilizado Then
      e.Row.RowStyle = Grid.FormatStyles("fmtContabilizado")
      If (Length(e.Row.Cells("QPdteContabilizarNIIF").Value) > 0 AndAlso e.Row.Cells("QPdteContabilizarNIIF").Value <> 0) OrElse (Length(e.Row.Cells("QPdteContabilizarTrib").Value) > 0 AndAlso e.Row.Cells("QPdteContabilizarTrib").Value <> 0) Then
        e.Row.RowStyle = Grid.FormatStyles("fmtContabilizadoProd")
      End If
    End If
  End Sub

  Protected Overridable Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
    ' The status column is display-only; any attempt to edit it in the grid is cancelled.
    If e.Column.Key = "Contabilizado" Then
      e.Cancel = True
    End If
  End Sub


#End Region

#Region " Query "

  Protected Overridable Sub CIContaMovtos_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) Handles MyBase.QueryExecuting
    ' Checked rows belong to the previous result, so they are cleared before the new query
    ' replaces it.
    If Me.Grid.CheckedRecordsCount > 0 Then
      ' Descheckea todos los registros checkeados (antes de ejecutar una nueva consulta)
      Me.UnCheckAllRecords()
    End If

    ' Criterios del Filtro
    e.Filter.Add("IDArticulo", FilterOperator.Equal, Me.Articulo.Text, FilterType.String)
    e.Filter.Add("IDArticuloPadre", FilterOperator.Equal, Me.advIDArticuloPadre.Text, FilterType.String)
    e.Filter.Add("IDAlmacen", FilterOperator.Equal, Me.Almacen.Text, FilterType.String)
    e.Filter.Add("Lote", FilterOperator.Equal, Me.Lote.Text, FilterType.String)
    e.Filter.Add("Ubicacion", FilterOperator.Equal, Me.Ubicacion.Text, FilterType.String)
    e.Filter.Add("IDTipo", FilterOperator.Equal, Me.TipoArticulo.Text, FilterType.String)
    e.Filter.Add("IDFamilia", FilterOperator.Equal, Me.Familia.Text, FilterType.String)
    e.Filter.Add("IDSubfamilia", FilterOperator.Equal, Me.Subfamilia.Text, FilterType.String)
    e.Filter.Add("IDObra", FilterOperator.Equal, Me.IDObra.Value, FilterType.Numeric)
    e.Filter.Add("FechaDocumento", FilterOperator.MoreThanOrEqual, Me.FechaDocumentoDesde.Value, FilterType.DateTime)
    e.Filter.Add("FechaDocumento", FilterOperator.LessThanOrEqual, Me.FechaDocumentoHasta.Value, FilterType.DateTime)
    e.Filter.Add("Documento", FilterOperator.Equal, Me.Documento.Text, FilterType.String)
    e.Filter.Add("Lote", FilterOperator.Equal, Me.NSerie.Text, FilterType.String)
    e.Filter.Add("IDTipoMovimiento", FilterOperator.Equal, Me.TipoMovimiento.Value, FilterType.Numeric)

    ' Collects the status conditions. Its union operator starts as Or and is switched to And by
    ' three of the status cases below.
    Dim fContabilzado As New Filter(FilterUnionOperator.Or)

    Dim fContabilizado_NIIF As New Filter
    Dim fContabilizado_Trib As New Filter

    ' Todos adds no status condition. The empty group is still added below.
    If Me.cboContabilizado.Value <> enumContabilizadoTodos.Todos Then

      fContabilzado.Add("Contabilizado", FilterOperator.Equal, Me.cboContabilizado.Value, FilterType.Numeric)

      ' Contabilizados, for example, yields Contabilizado = value AND (QPdteContabilizarNIIF is
      ' null OR = 0), plus the same tax group with multiple accounting, so lines with any pending
      ' amount drop out. ContabilizadosNormativaNIIF keeps the outer Or: a row matches either by
      ' its status value or by the pending-NIIF group built from a not-null item and a non-zero
      ' item.
      Select Case Me.cboContabilizado.Value
        Case enumContabilizadoTodos.ContabilizadosNormativaNIIF
          fContabilizado_NIIF.Add(New IsNullFilterItem("QPdteContabilizarNIIF", False))
          fContabilizado_NIIF.Add(New NumberFilterItem("QPdteContabilizarNIIF", FilterOperator.NotEqual, 0))
          fContabilzado.Add(fContabilizado_NIIF)

          If Me.mblnContabilidadMultiple Then
            fContabilizado_Trib.Add(New IsNullFilterItem("QPdteContabilizarTrib", False))
            fContabilizado_Trib.Add(New NumberFilterItem("QPdteContabilizarTrib", FilterOperator.NotEqual, 0))
            fContabilzado.Add(fContabilizado_Trib)
          End If

        Case enumContabilizadoTodos.Contabilizados
          fContabilzado.UnionOperator = FilterUnionOperator.And

          fContabilizado_NIIF.UnionOperator = FilterUnionOperator.Or
          fContabilizado_NIIF.Add(New IsNullFilterItem("QPdteContabilizarNIIF", True))
          fContabilizado_NIIF.Add(New NumberFilterItem("QPdteContabilizarNIIF", FilterOperator.Equal, 0))
          fContabilzado.Add(fContabilizado_NIIF)

          If Me.mblnContabilidadMultiple Then
            fContabilizado_Trib.UnionOperator = FilterUnionOperator.Or
            fContabilizado_Trib.Add(New IsNullFilterItem("QPdteContabilizarTrib", True))
            fContabilizado_Trib.Add(New NumberFilterItem("QPdteContabilizarTrib", FilterOperator.Equal, 0))
            fContabilzado.Add(fContabilizado_Trib)
          End If

        ' The two NoContabilizados cases pair the status comparison with the condition that the
        ' matching pending quantity (NIIF or tax) is null or 0.
        Case enumContabilizadoTodos.NoContabilizadosNormativaNIIF
          fContabilzado.UnionOperator = FilterUnionOperator.And
          fContabilizado_NIIF.UnionOperator = FilterUnionOperator.Or
          fContabilizado_NIIF.Add(New IsNullFilterItem("QPdteContabilizarNIIF", True))
          fContabilizado_NIIF.Add(New NumberFilterItem("QPdteContabilizarNIIF", FilterOperator.Equal, 0))
          fContabilzado.Add(fContabilizado_NIIF)

        Case enumContabilizadoTodos.NoContabilizadosTerminologiaTributaria
          fContabilzado.UnionOperator = FilterUnionOperator.And

          fContabilizado_Trib.UnionOperator = FilterUnionOperator.Or
          fContabilizado_Trib.Add(New IsNullFilterItem("QPdteContabilizarTrib", True))
          fContabilizado_Trib.Add(New NumberFilterItem("QPdteContabilizarTrib", FilterOperator.Equal, 0))
          fContabilzado.Add(fContabilizado_Trib)

      End Select

    End If

    e.Filter.Add(fContabilzado)

    If Me.chkPrecioDistinto0.Checked Then
      ' This price condition applies only while chkPrecioDistinto0 is checked, which
      ' InitFilterCriteria sets by default.
      e.Filter.Add("PrecioA", FilterOperator.NotEqual, 0, FilterType.Numeric)
    End If

  End Sub

  Protected Overridable Sub CIContaMovtos_FilterCleared(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.FilterCleared
    Call InitFilterCriteria()
  End Sub

  Protected Overridable Sub NSerie_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles NSerie.SetPredefinedFilter
    ' Limits the serial-number lookup to the chosen article when one is entered.
    If Length(Me.Articulo.Text) > 0 Then
      e.Filter.Add(New StringFilterItem("IDArticulo", FilterOperator.Equal, Me.Articulo.Text))
    End If
  End Sub

  Protected Overridable Sub Lote_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles Lote.SetPredefinedFilter
    ' The lookups cascade: the lot search is narrowed by article and warehouse, and the location
    ' search below adds the lot as well. Each condition is added only when its field has text.
    If Length(Me.Articulo.Text) > 0 Then
      e.Filter.Add(New StringFilterItem("IDArticulo", FilterOperator.Equal, Me.Articulo.Text))
    End If

    If Length(Me.Almacen.Text) > 0 Then
      e.Filter.Add(New StringFilterItem("IDAlmacen", FilterOperator.Equal, Me.Almacen.Text))
    End If
  End Sub

  Protected Overridable Sub Ubicacion_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles Ubicacion.SetPredefinedFilter
    If Length(Me.Articulo.Text) > 0 Then
      e.Filter.Add(New StringFilterItem("IDArticulo", FilterOperator.Equal, Me.Articulo.Text))
    End If

    If Length(Me.Almacen.Text) > 0 Then
      e.Filter.Add(New StringFilterItem("IDAlmacen", FilterOperator.Equal, Me.Almacen.Text))
    End If

    If Length(Me.Lote.Text) > 0 Then
      e.Filter.Add(New StringFilterItem("Lote", FilterOperator.Equal, Me.Lote.Text))
    End If

  End Sub

  Protected Overridable Sub Subfamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles Subfamilia.SetPredefinedFilter
    ' The subfamily lookup is always scoped by the current type and family text, even when they
    ' are empty. The family lookup below is scoped by the type in the same way.
    e.Filter.Add(New StringFilterItem("IDTipo", FilterOperator.Equal, Me.TipoArticulo.Text))
    e.Filter.Add(New StringFilterItem("IDFamilia", FilterOperator.Equal, Me.Familia.Text))
  End Sub

  Protected Overridable Sub Familia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles Familia.SetPredefinedFilter
    e.Filter.Add(New StringFilterItem("IDTipo", FilterOperator.Equal, Me.TipoArticulo.Text))
  End Sub

  Protected Overridable Sub TipoMovimiento_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles TipoMovimiento.Enter
    ' Reapplied on every focus entry; it hides the CambioTurno movement type from the list.
    CType(Me.TipoMovimiento.DataSource, DataView).RowFilter = "IDTipoMovimiento <> " & enumTipoMovimiento.CambioTurno
  End Sub

  Protected Overridable Sub Grid_ColumnHeaderClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.ColumnHeaderClick
    ' For these three columns, the grid's own sort keys are cleared and the DataView sort is
    ' reapplied. The order therefore stays date, then line, both descending.
    If e.Column.Key = "IDLineaMovimiento" Or e.Column.Key = "IDMovimiento" Or e.Column.Key = "FechaDocumento" Then
      Grid.RootTable.SortKeys.Clear()
      Call Sort(Grid.DataSource)
    End If
  End Sub

  Protected Overridable Sub Sort(ByVal dt As DataTable)
    If Not dt Is Nothing Then
      ' Ties on FechaDocumento are broken by IDLineaMovimiento, highest first. Nothing is done
      ' when the grid has no data table.
      dt.DefaultView.Sort = "FechaDocumento DESC,IDLineaMovimiento DESC"
    End If
  End Sub

  Protected Overridable Sub CIContaMovtos_QueryExecuted(ByVal sender As Object, ByRef e As QueryExecutedEventArgs) Handles MyBase.QueryExecuted
    ' Each new result gets the same default order as a header click on the date or id columns.
    Call Sort(Grid.DataSource)
  End Sub


#End Region

End Class
