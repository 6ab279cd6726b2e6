' Shows the tanks and the wine they hold at a chosen inventory date in a checkable grid, with
' litre and amount totals, and lets the user launch or delete cost data for the checked rows.
' Running a query goes through the QueryExecuting handler, then CalculoInventarioBodega, which
' builds a filter from the search controls in ConstruirFiltroConsulta and hands it with the date
' to the DepositosEnFecha business task. The cost toolbar actions turn the checked rows into a
' DataTable, pass it to a business task and then uncheck everything. Grid actions either open
' related forms for the current row or refill the search controls and rerun the query. A side
' panel taken from the base class by reflection shows the origin of the current row's wine when
' the detail checkbox is on. Option Compare Text makes string comparisons here, such as the
' field-name match in LoadAdicionalPanel, case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class BdgCIDepositosEnFecha

    ''' <summary>
    ''' Holds the BdgGestionFueraInventario parameter read at load; when true the out-of-inventory
    ''' grid action is added.
    ''' </summary>
    Protected mFueraInventario As Boolean

    ''' <summary>
    ''' The base form's private additional panel, fetched by reflection in LoadAdicionalPanel; it
    ''' stays hidden until the detail checkbox is ticked.
    ''' </summary>
    Protected WithEvents MyAdditionalPanel As Janus.Windows.UI.Dock.UIPanelGroup
    ''' <summary>
    ''' Wine origin control hosted in the detail panel; CargarDetalleVino feeds it the current row's
    ''' wine.
    ''' </summary>
    Protected WithEvents BdgVinoOrigen1 As Cyrinex.Expertis.Application.ERP.Bodega.BdgOrigenVino
    Protected pnlTrazabilidad As Janus.Windows.UI.Dock.UIPanelBase

    ''' <summary>
    ''' Order matters: the out-of-inventory action is added after the regular grid actions so it
    ''' appears last, and LoadAdicionalPanel must run before any grid click or checkbox change,
    ''' because CargarDetalleVino uses MyAdditionalPanel and BdgVinoOrigen1.
    ''' </summary>
    Protected Overridable Sub BdgCIDepositos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadEnums()
        LoadToolbarActions()
        LoadGridActions()
        SettingFormFueraInventario()
        LoadAdicionalPanel()

        RecordsState = Engine.UI.RecordsState.Seleccionando
    End Sub
    ''' <summary>
    ''' Reads the parameter through a new BdgParametro on each load and, only when it is on, appends
    ''' a separator and the out-of-inventory action to the grid menu.
    ''' </summary>
    Protected Overridable Sub SettingFormFueraInventario()
        Dim objParametro As New Cyrinex.Expertis.Business.Bodega.BdgParametro
        mFueraInventario = objParametro.BdgGestionFueraInventario
        If mFueraInventario Then
            Grid.AddSeparator()
            Grid.Actions.Add(cnVINO_FUERA_INV, AddressOf AccionVinoFueraInventario, ExpertisApp.GetIcon("data_previous.ico"))
        End If
    End Sub
    ''' <summary>
    ''' The valued filter starts at No, the same default OnFilterClearing restores; the TipoDeposito
    ''' grid column gets a value list so stored enum numbers show as their names.
    ''' </summary>
    Protected Overridable Sub LoadEnums()
        cbxTipoDeposito.DataSource = New EnumData(GetType(Cyrinex.Expertis.Business.Bodega.TipoDeposito))
        cbxValorado.DataSource = New EnumData("enumSiNo")

        cbxValorado.Value = Cyrinex.Expertis.Business.BusinessEnum.enumSiNo.No

        EnumData.PopulateValueList(GetType(Cyrinex.Expertis.Business.Bodega.TipoDeposito), Grid.Columns("TipoDeposito"))
        cbxActivo.DataSource = New EnumData("enumBoolean")
    End Sub
    ''' <summary>
    ''' All four actions work on the grid's checked rows and report when none are checked.
    ''' </summary>
    Protected Overridable Sub LoadToolbarActions()
        Me.FormActions.Add("Lanzar Coste Elaboración", AddressOf CosteElaboracion, ExpertisApp.GetIcon("disk_blue_ok.ico"))
        Me.FormActions.Add("Borrar Coste Elaboración", AddressOf BorrarCosteElaboracion, ExpertisApp.GetIcon("disk_blue_error.ico"))
        Me.AddSeparator()
        Me.FormActions.Add("Lanzar Coste Unitario Inicial", AddressOf CosteUnitarioInicial, ExpertisApp.GetIcon("disk_blue_ok.ico"))
        Me.FormActions.Add("Borrar Coste Unitario Inicial", AddressOf BorrarCosteUnitarioInicial, ExpertisApp.GetIcon("disk_blue_error.ico"))
    End Sub
    Protected Overridable Sub LoadGridActions()
        Grid.Actions.Add("Abrir Artículo", AddressOf AccionAbrirArticulo, ExpertisApp.GetIcon("xArticulos.ico"))
        Grid.Actions.Add("Abrir Depósito", AddressOf AccionAbrirDeposito, ExpertisApp.GetIcon("xConfigFormula.ico"))
        Grid.Actions.Add("Abrir Trazabilidad", AddressOf AccionAbrirTrazabilidad, ExpertisApp.GetIcon("xConsultaMovim.ico"))
        Grid.AddSeparator()
        Grid.Actions.Add("Ver Histórico de Coste Elaboración", AddressOf AccionAbrirHistoricoCosteElaboracion, ExpertisApp.GetIcon("data_replace.ico"))
        Grid.Actions.Add("Ver Coste del Vino Detallado", AddressOf AccionAbrirDesgloseCoste, ExpertisApp.GetIcon("data_replace.ico"))
        Grid.AddSeparator()
        Grid.Actions.Add("Filtrar por Artículo", AddressOf AccionFiltrarPorArticulo, ExpertisApp.GetIcon("xArticulos.ico"))
        Grid.Actions.Add("Filtrar por Depósito", AddressOf AccionFiltrarPorDeposito, ExpertisApp.GetIcon("xConfigFormula.ico"))
        Grid.Actions.Add("Filtrar por Lote", AddressOf AccionFiltrarPorLote, ExpertisApp.GetIcon("xConsultaMovim.ico"))
    End Sub
    ''' <summary>
    ''' Precondition: CIMntoBase must have a non-public instance field named _uiAdditionalPanel
    ''' holding a UIPanelGroup, and this form must be an instance of that class for GetValue(Me) to
    ''' work; otherwise MyAdditionalPanel stays Nothing and the calls on it below throw.
    ''' </summary>
    Protected Overridable Sub LoadAdicionalPanel()
        Dim vFields() As System.Reflection.FieldInfo = GetType(Engine.UI.CIMntoBase).GetFields(System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance)
        For Each vField As System.Reflection.FieldInfo In vFields
            'Recuperar el panel adicional
            If vField.Name = "_uiAdditionalPanel" Then
                MyAdditionalPanel = CType(vField.GetValue(Me), Janus.Windows.UI.Dock.UIPanelGroup)
                MyAdditionalPanel.DockStyle = Janus.Windows.UI.Dock.PanelDockStyle.Right
            End If
        Next

        BdgVinoOrigen1 = New BdgOrigenVino
        BdgVinoOrigen1.Dock = DockStyle.Fill

        ' The panel caption and Tag are both "Detalle Vinos", the name CargarDetalleVino uses to
        ' select it, so the strings must stay in step.
        Dim pnlTrazabilidad As New Janus.Windows.UI.Dock.UIPanel("Detalle Vinos")
        pnlTrazabilidad.Tag = "Detalle Vinos"
        pnlTrazabilidad.Image = ImageList1.Images(0)

        MyAdditionalPanel.Panels.Add(pnlTrazabilidad)
        pnlTrazabilidad.InnerContainer.Controls.Add(BdgVinoOrigen1)

        MyAdditionalPanel.Visible = False
    End Sub

    ''' <summary>
    ''' Warns first about empty tanks through ComprobarVolumen, then opens the launch dialog
    ''' prefilled with the inventory date, and runs the create task with the dialog's date, article,
    ''' unit cost and vintage plus the checked rows.
    ''' </summary>
    Protected Overridable Sub CosteElaboracion()
        If Me.Grid.CheckedRecordsCount > 0 Then
            Dim dt As DataTable = Me.Grid.CheckedRecords
            If ComprobarVolumen(dt) Then
                Dim frm As New frmLanzarCosteVendimiaAgrup
                With frm
                    ' The date is copied only when one is set, so the dialog otherwise keeps its
                    ' own default.
                    If Length(cbxFechaInventario.Value) Then
                        .Fecha = cbxFechaInventario.Value
                    End If
                    .ShowDialog()
                    ' A cancelled dialog runs no task and leaves the rows checked.
                    If Not .Cancel Then
                        Dim Task As New Cyrinex.Expertis.Business.Bodega.BdgVinoMaterial.StCrearCosteVendimiaVinoAgrup(.Fecha, .IDArticulo, .CosteUnitario, .Vendimia, dt)
                        ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Bodega.BdgVinoMaterial.StCrearCosteVendimiaVinoAgrup, Object)(AddressOf Cyrinex.Expertis.Business.Bodega.BdgVinoMaterial.CrearCosteVendimiaVinoAgrup, Task)
                        ExpertisApp.GenerateMessage("Operación realizada con éxito.")
                        Me.UnCheckAllRecords()
                    End If
                End With
            End If
        Else
            ExpertisApp.GenerateMessage("No hay registros seleccionados.")
        End If

    End Sub
    ''' <summary>
    ''' Unlike the launch path there is no empty-tank check, the dialog is confirmed through
    ''' DialogResult.OK, and a task error is shown as a message instead of propagating.
    ''' </summary>
    Protected Overridable Sub BorrarCosteElaboracion()
        If Me.Grid.CheckedRecordsCount > 0 Then
            Dim dt As DataTable = Me.Grid.CheckedRecords
            Dim frm As New frmBorrarCosteVendimiaAgrup
            With frm
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Try
                        Dim Task As New Cyrinex.Expertis.Business.Bodega.BdgVinoMaterial.StBorrarCosteVendimiaVinoAgrup(.Vendimia, .IDArticulo, dt)
                        ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Bodega.BdgVinoMaterial.StBorrarCosteVendimiaVinoAgrup)(AddressOf Cyrinex.Expertis.Business.Bodega.BdgVinoMaterial.BorrarCosteVendimiaVinoAgrup, Task)
                        ExpertisApp.GenerateMessage("Operación realizada con éxito.")
                        Me.UnCheckAllRecords()
                    Catch ex As Exception
                        ExpertisApp.GenerateMessage(ex.Message)
                    End Try
                End If
            End With
        Else
            ExpertisApp.GenerateMessage("No hay registros seleccionados.")
        End If

    End Sub
    ''' <summary>
    ''' No empty-tank check here; the dialog's blnCancel flag decides, and the task takes the
    ''' dialog's date and cost values with the checked rows.
    ''' </summary>
    Protected Overridable Sub CosteUnitarioInicial()
        If Me.Grid.CheckedRecordsCount > 0 Then
            Dim dt As DataTable = Me.Grid.CheckedRecords
            Dim frm As New frmLanzarCosteUnitarioInicial
            With frm
                .ShowDialog()
                If Not .blnCancel Then
                    Dim Task As New Cyrinex.Expertis.Business.Bodega.BdgVino.StCrearCosteUnitarioInicial(.Fecha.Value, .FwiCoste.Value, dt)
                    ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Bodega.BdgVino.StCrearCosteUnitarioInicial, Object)(AddressOf Cyrinex.Expertis.Business.Bodega.BdgVino.CrearCosteUnitarioInicial, Task)
                    ExpertisApp.GenerateMessage("Operación realizada con éxito.")
                    Me.UnCheckAllRecords()
                End If
            End With
        Else
            ExpertisApp.GenerateMessage("No hay registros seleccionados.")
        End If
    End Sub
    ''' <summary>
    ''' Asks for confirmation, then passes the checked rows directly as the task argument, with no
    ''' extra dialog.
    ''' </summary>
    Protected Overridable Sub BorrarCosteUnitarioInicial()
        If Me.Grid.CheckedRecordsCount > 0 Then
            If ExpertisApp.GenerateMessage("¿Desea borrar el Coste Unitario Inicial de los seleccionados?", Windows.Forms.MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.OK Then
                Dim dt As DataTable = Me.Grid.CheckedRecords
                ExpertisApp.ExecuteTask(Of DataTable, Object)(AddressOf Cyrinex.Expertis.Business.Bodega.BdgVino.BorrarCosteUnitarioInicial, dt)
                ExpertisApp.GenerateMessage("Operación realizada con éxito.")
                Me.UnCheckAllRecords()
            End If
        Else
            ExpertisApp.GenerateMessage("No hay registros seleccionados.")
        End If
    End Sub

    ''' <summary>
    ''' An already open article form is closed first so the form reopens filtered to the current
    ''' row's article.
    ''' </summary>
    Protected Overridable Sub AccionAbrirArticulo()
        Dim strPKForm As String = "MARTICULO"
        If ExpertisApp.IsFormOpen(strPKForm) Then
            ExpertisApp.CloseForm(strPKForm)
        End If
        ExpertisApp.OpenForm(strPKForm, New Engine.StringFilterItem("IDArticulo", Grid.GetValue("IDArticulo")))
    End Sub
    ''' <summary>
    ''' Same close-and-reopen pattern for the tank form, filtered by the current row's IDDeposito.
    ''' </summary>
    Protected Overridable Sub AccionAbrirDeposito()
        If ExpertisApp.IsFormOpen("MNTODEPT") Then
            ExpertisApp.CloseForm("MNTODEPT")
        End If
        ExpertisApp.OpenForm("MNTODEPT", New Engine.StringFilterItem("IDDeposito", Grid.GetValue("IDDeposito")))
    End Sub
    ''' <summary>
    ''' Builds the trace query parameters from the current row; IDVinos is added only when IDVino is
    ''' neither Nothing, DBNull nor Guid.Empty, so rows without wine trace by article and lot alone.
    ''' </summary>
    Protected Overridable Sub AccionAbrirTrazabilidad()
        Dim ht As New Hashtable
        ht.Add("IDArticulo", Grid.GetValue("IDArticulo"))
        ht.Add("Lote", Grid.GetValue("Lote"))
        ht.Add("Producto", True)
        If Grid.GetValue("IDVino") IsNot Nothing AndAlso Not IsDBNull(Grid.GetValue("IDVino")) AndAlso Not Grid.GetValue("IDVino").Equals(Guid.Empty) Then
            ht.Add("IDVinos", New Guid() {CType(Grid.GetValue("IDVino"), Guid)})
        End If

        AbrirConsultaTrazabilidad(ht)

    End Sub
    Protected Overridable Sub AccionAbrirHistoricoCosteElaboracion()
        ' A row without a wine (an empty tank) opens nothing.
        If IsDBNull(Grid.Value("IDVino")) Then Exit Sub
        Dim f As New frmCosteVendimiaHist
        f.IDVino = CType(Grid.Value("IDVino"), Guid)
        f.ShowDialog()
    End Sub
    ''' <summary>
    ''' Reopens the cost breakdown for the row's wine; FechaHasta is passed only when an inventory
    ''' date is set, so the breakdown stops at that date.
    ''' </summary>
    Protected Overridable Sub AccionAbrirDesgloseCoste()
        Const cnBDGCOSTE As String = "BDGCOSTE"

        If ExpertisApp.IsFormOpen(cnBDGCOSTE) Then
            ExpertisApp.CloseForm(cnBDGCOSTE)
        End If

        Dim ht As New Hashtable
        If Length(cbxFechaInventario.Value) > 0 Then
            ht.Add("FechaHasta", cbxFechaInventario.Value)
        End If
        ExpertisApp.OpenForm(cnBDGCOSTE, New GuidFilterItem("IDVino", FilterOperator.Equal, Grid.GetValue("IDVino")), ht)
    End Sub

    ''' <summary>
    ''' Concatenating String.Empty yields a string even when the cell holds no value, and the Length
    ''' test then skips rows without an article.
    ''' </summary>
    Protected Overridable Sub AccionFiltrarPorArticulo()
        Dim s As String = Grid.GetValue("IDArticulo") & String.Empty
        If Length(s) > 0 Then
            ' Clearing first leaves this article as the only search criterion; both Value and Text
            ' are set on the search control before the query is rerun.
            ClearFilter.InvokeOnClick()
            AdvIDArticulo.Value = s
            AdvIDArticulo.Text = s

            ExecuteQuery.InvokeOnClick()
        End If
    End Sub
    ''' <summary>
    ''' Setting the same tank as both bounds gives the range IDDeposito &gt;= s and &lt;= s, that
    ''' is, exactly that tank.
    ''' </summary>
    Protected Overridable Sub AccionFiltrarPorDeposito()
        Dim s As String = Grid.GetValue("IDDeposito") & String.Empty
        If Length(s) > 0 Then
            ClearFilter.InvokeOnClick()

            cbxIDDepositoDesde.Value = s
            cbxIDDepositoDesde.Text = s
            cbxIDDepositoHasta.Value = s
            cbxIDDepositoHasta.Text = s

            ExecuteQuery.InvokeOnClick()
        End If
    End Sub
    Protected Overridable Sub AccionFiltrarPorLote()
        Dim s As String = Grid.GetValue("Lote") & String.Empty
        If Length(s) > 0 Then
            ClearFilter.InvokeOnClick()

            txtLote.Text = s

            ExecuteQuery.InvokeOnClick()
        End If
    End Sub
    ''' <summary>
    ''' Casts the current row's IDVino to a Guid and passes it to VinoFueraInventario.
    ''' </summary>
    Protected Overridable Sub AccionVinoFueraInventario()
        VinoFueraInventario(CType(Grid.GetValue("IDVino"), Guid))

    End Sub
    ''' <summary>
    ''' After the base clear, the valued filter goes back to No, matching its load default.
    ''' </summary>
    Protected Overrides Sub OnFilterClearing(ByVal e As System.EventArgs)
        MyBase.OnFilterClearing(e)
        cbxValorado.Value = enumSiNo.No
    End Sub

    ''' <summary>
    ''' Without a date the query only shows a message and the grid keeps its previous data.
    ''' </summary>
    Protected Overridable Sub BdgCIDepositos_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        If Length(cbxFechaInventario.Value) = 0 Then
            ExpertisApp.GenerateMessage("Introduzca la Fecha de Inventario.")
        Else
            CalculoInventarioBodega()
        End If
    End Sub
    ''' <summary>
    ''' Unchecks every row, runs the business task, binds the result, recalculates the totals,
    ''' renames the quantity column with the date, and reports the elapsed time.
    ''' </summary>
    Protected Overridable Sub CalculoInventarioBodega()
        Dim dtHoraInicio As DateTime = Date.Now
        Me.Cursor = Cursors.WaitCursor
        Me.UnCheckAllRecords()
        Dim oBusniness As New Cyrinex.Expertis.Business.Bodega.BdgVino
        'Preparamos el filtro para el StoredProcedure
        Dim Filter As New CIMntoFilter
        ConstruirFiltroConsulta(Filter)
        ' The task gets the date, the inner filter built from the search controls, and the valued
        ' flag.
        Dim task As New Cyrinex.Expertis.Business.Bodega.BdgVino.StDepositosEnFecha(cbxFechaInventario.Value, Filter.InnerFilter, cbxValorado.Value)
        Dim dt As DataTable = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Bodega.BdgVino.StDepositosEnFecha, DataTable)(AddressOf Cyrinex.Expertis.Business.Bodega.BdgVino.DepositosEnFecha, task)
        ' An empty or missing result unbinds the grid, and the totals below are then taken from
        ' the empty grid.
        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            If dt IsNot Nothing Then
                ' The check column lets rows be checked for the toolbar cost actions.
                Me.Grid.AddCheckColumnToDataSource(dt, Nothing)
            End If

            Grid.DataSource = dt
        Else
            Grid.DataSource = Nothing
        End If
        'TOTALES
        ntbTotalLitros.Value = Grid.GetTotal(Grid.Columns.Item("QLitros"), Janus.Windows.GridEX.AggregateFunction.Sum)
        ntbTotalImporte.Value = Grid.GetTotal(Grid.Columns.Item("Importe"), Janus.Windows.GridEX.AggregateFunction.Sum)
        ' The caption becomes "Cantidad " plus the short date, for example "Cantidad" followed by
        ' the picked day, and is passed through translation; Nz falls back to today if no date is
        ' set.
        Dim s As String = "Cantidad " & Nz(cbxFechaInventario.Value, Date.Today).ToShortDateString
        Grid.Columns.Item("QFecha").Caption = Cyrinex.Expertis.Engine.UI.ExpertisApp.Traslate(s)
        Me.Cursor = Cursors.Default
        ' Hours, Minutes and Seconds are components of the span, so a run of 75 seconds is
        ' reported as 0 hours, 1 minute and 15 seconds.
        Dim tsCalculoFechaPhysicalStock As TimeSpan = DateTime.Now.Subtract(dtHoraInicio)
        ExpertisApp.GenerateMessage("Proceso finalizado: {0} horas, {1} minutos y {2} segundos.", MessageBoxButtons.OK, MessageBoxIcon.Information, tsCalculoFechaPhysicalStock.Hours, tsCalculoFechaPhysicalStock.Minutes, tsCalculoFechaPhysicalStock.Seconds)
    End Sub
    Protected Overridable Sub ConstruirFiltroConsulta(ByRef objFilterResult As CIMntoFilter)
        'Generamos el filtro específico de la búsqueda
        If Not IsNothing(objFilterResult) Then
            objFilterResult.Add("IDNave", FilterOperator.Equal, cbxIDNave.Value, FilterType.String)
            objFilterResult.Add("TipoDeposito", FilterOperator.Equal, cbxTipoDeposito.Value, FilterType.Numeric)
            objFilterResult.Add("IDAlmacen", FilterOperator.Equal, AdvIDAlmacen.Text, FilterType.String)
            ' The two IDDeposito entries together form an inclusive from-to range of tanks.
            objFilterResult.Add("IDDeposito", FilterOperator.GreaterOrEqual, cbxIDDepositoDesde.Value, FilterType.String)
            objFilterResult.Add("IDDeposito", FilterOperator.LessOrEqual, cbxIDDepositoHasta.Value, FilterType.String)

            objFilterResult.Add("IDArticulo", FilterOperator.Equal, AdvIDArticulo.Text, FilterType.String)
            objFilterResult.Add("Lote", FilterOperator.Equal, txtLote.Text, FilterType.String)

            objFilterResult.Add("IdTipo", FilterOperator.Equal, AdvTipo.Text, FilterType.String)
            objFilterResult.Add("IdFamilia", FilterOperator.Equal, AdvFamilia.Text, FilterType.String)
            objFilterResult.Add("IdSubFamilia", FilterOperator.Equal, advSubFamilia.Text, FilterType.String)
            objFilterResult.Add("IDEstado", FilterOperator.Equal, cbxEstado.Value, FilterType.String)
            If Nz(cbxActivo.Value, enumBoolean.Todos) <> enumBoolean.Todos Then
                objFilterResult.Add("Activo", FilterOperator.Equal, cbxActivo.Value, FilterType.Boolean)
            End If

            objFilterResult.Add("IDAnada", FilterOperator.Equal, advAnada.Text, FilterType.String)
            objFilterResult.Add("IDColorVino", FilterOperator.Equal, advColor.Text, FilterType.String)
            objFilterResult.Add("IDMarcaComercial", FilterOperator.Equal, advMarca.Text, FilterType.String)
            objFilterResult.Add("IDCategoriaVino", FilterOperator.Equal, advCategoria.Text, FilterType.String)
            objFilterResult.Add("IDFormato", FilterOperator.Equal, advFormato.Text, FilterType.String)
            objFilterResult.Add("IDEmpresa", FilterOperator.Equal, advEmpresa.Text, FilterType.String)
        End If
    End Sub
    ''' <summary>
    ''' Limits the family search to the chosen type when one is given.
    ''' </summary>
    Protected Overridable Sub AdvFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles AdvFamilia.SetPredefinedFilter
        If Length(AdvTipo.Text) > 0 Then
            e.Filter.Add("IdTipo", FilterOperator.Equal, AdvTipo.Text)
        End If
    End Sub
    ''' <summary>
    ''' Limits the subfamily search to the chosen type and family, each only when filled in.
    ''' </summary>
    Protected Overridable Sub AdvSubFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles advSubFamilia.SetPredefinedFilter
        If Length(AdvTipo.Text) > 0 Then
            e.Filter.Add("IdTipo", FilterOperator.Equal, AdvTipo.Text)
        End If
        If Length(AdvFamilia.Text) > 0 Then
            e.Filter.Add("IdFamilia", FilterOperator.Equal, AdvFamilia.Text)
        End If
    End Sub

    Protected Overridable Sub chkVerDetalleVinos_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVerDetalleVinos.CheckedChanged
        CargarDetalleVino()
    End Sub

    ''' <summary>
    ''' Runs on both ValueChanged and Validated; a date with time 00:00:00 becomes 23:59:59 of the
    ''' same day so the whole day is included, and because the new time is not midnight, the change
    ''' this triggers does not repeat.
    ''' </summary>
    Protected Overridable Sub cbxFechaInventario_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxFechaInventario.ValueChanged, cbxFechaInventario.Validated
        If Length(cbxFechaInventario.Value) > 0 Then
            Dim d As Date = cbxFechaInventario.Value
            If d.Hour = 0 AndAlso d.Minute = 0 AndAlso d.Second = 0 Then
                cbxFechaInventario.Value = New Date(d.Year, d.Month, d.Day, 23, 59, 59)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns True when no checked row is empty, or when the user accepts the warning; returns
    ''' False if the user cancels.
    ''' </summary>
    Private Function ComprobarVolumen(ByVal dt As DataTable) As Boolean
        Dim blnResult As Boolean = False
        'Comprobamos que todos los depósitos tengan volumen
        Dim lss As List(Of Object) = (From C As DataRow In dt.AsEnumerable Where (C.IsNull("QFecha") OrElse C.Item("QFecha") = 0) Select C.Item("IDDeposito")).Distinct.ToList()
        If lss Is Nothing OrElse lss.Count = 0 Then
            blnResult = True
        Else
            ' Tank ids are joined with " - " to list every empty tank in a single warning.
            Dim str As String = Join(lss.ToArray, " - ")
            If ExpertisApp.GenerateMessage("Los depósitos {0} están vacíos. ¿Desea continuar?", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, str) = Windows.Forms.DialogResult.OK Then
                blnResult = True
            Else
                blnResult = False
            End If
        End If

        Return blnResult

    End Function

    ''' <summary>
    ''' Each grid click refreshes the wine detail panel for the newly current row.
    ''' </summary>
    Protected Overridable Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        CargarDetalleVino()
    End Sub

    ''' <summary>
    ''' With the checkbox on, shows the panel, loads the current row's wine into the origin control
    ''' and brings the "Detalle Vinos" panel forward; with it off, hides the panel.
    ''' </summary>
    Protected Overridable Sub CargarDetalleVino()
        Dim IdVino As New Guid

        If chkVerDetalleVinos.Checked Then
            If Not MyAdditionalPanel.Visible Then MyAdditionalPanel.Visible = True
            ' A row with null IDVino keeps the Guid.Empty default, so the origin control still
            ' gets a one-element array.
            If Not IsDBNull(Grid.GetValue("IDVino")) Then IdVino = CType(Grid.GetValue("IDVino"), Guid)
            BdgVinoOrigen1.SetIDVino(New Guid() {IdVino}, Nothing)
            GeneralPanelAdicional.SeleccionarPanel(MyAdditionalPanel, "Detalle Vinos", True)
        Else
            MyAdditionalPanel.Visible = False
        End If


    End Sub


End Class
