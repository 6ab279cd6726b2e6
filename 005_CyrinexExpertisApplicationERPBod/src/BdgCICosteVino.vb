' Runs a wine cost query form: it filters articles, runs cost calculations on the checked rows,
' and shows the per-article result with a wine breakdown below it. OnQueryExecuting either sends
' the filter in mFilter to the base query or, when local filtering is on, applies it to the
' snapshot in mCurrentData. The calculation actions validate the grid, build a request in
' IniStCalculo and run it through ExpertisApp.ExecuteTask. ProcesoFinalCosteCalculado then loads
' the returned ArticuloVino into both grids. Export actions write that stored result to Excel
' through late-bound COM, one worksheet per table.
Option Compare Text
Option Explicit On
Imports cyrinex.Expertis.Business.BusinessEnum
Imports cyrinex.Expertis.Business.Bodega
Imports cyrinex.Expertis.Engine
Imports cyrinex.Expertis.Engine.UI
Imports cyrinex.Expertis.Engine.BE
Imports cyrinex.Expertis.Business.General
Imports cyrinex.Expertis.Application.ERP.CommonClasses
''' <summary>
''' Because of Option Compare Text, string comparisons in this class, such as the column key check
''' in GridVinos_Click, ignore case.
''' </summary>
Public Class BdgCICosteVino
    Inherits CIMnto


#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()

        ' A random identifier for this form instance. It is passed to the calculation request, the
        ' standard-cost update and every GetDatos breakdown fetch, so all of them use the same
        ' value for the session.
        IdSocket = New Random().Next(Integer.MaxValue)
    End Sub

    ''' <summary>
    ''' Used only to fetch breakdown tables on demand when exporting the full cost.
    ''' </summary>
    Private clsCosteVino As New BdgCosteVino
    ''' <summary>
    ''' True once all breakdown tables have been fetched for the current calculation. IniStCalculo
    ''' resets it so a new calculation forces a new fetch.
    ''' </summary>
    Public DesglosesCargados As Boolean = False
    Dim IdSocket As Integer

#End Region

    ''' <summary>
    ''' Holds the latest calculation result. Grid_Click, the exports and ProcesoFinalCosteCalculado
    ''' all read from it.
    ''' </summary>
    Protected VOArticulo As New ArticuloVino
    ''' <summary>
    ''' Snapshot of the main grid's table that the local filter works on. It is taken when local
    ''' filtering is switched on or after a calculation.
    ''' </summary>
    Protected mCurrentData As DataTable
    ''' <summary>
    ''' Criteria rebuilt on every query attempt, then copied into the query arguments or applied
    ''' locally.
    ''' </summary>
    Protected mFilter As CIMntoFilter
    Protected mEsquema As String
    ''' <summary>
    ''' Set after a calculation so that a later server query asks first, since that query would
    ''' discard the calculated rows.
    ''' </summary>
    Protected blnCalculoEjecutado As Boolean
    Protected mFueraInventario As Boolean
    Private Const cnColumnaFabrica As String = "Fabrica"

    ''' <summary>
    ''' Both history flags are read from parameters. Breakdowns are fetched on demand only when both
    ''' are true.
    ''' </summary>
    Protected mGuardarHistoricoCosteVino As Boolean
    Protected mGuardarHistoricoCosteVinoDetallado As Boolean

#Region "Eventos"

    ''' <summary>
    ''' Restores the same defaults that LoadEnums sets: active articles only, no factory
    ''' restriction.
    ''' </summary>
    Protected Overridable Sub BdgCICosteVino_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        Me.cbxActivo.Value = enumBoolean.Si
        Me.cboFabrica.Value = enumBoolean.No
    End Sub

    ''' <summary>
    ''' The enum combos are bound before any values are assigned. The difference range boxes are
    ''' then emptied so no percentage bound is applied by default.
    ''' </summary>
    Protected Overridable Sub BdgCICosteVino_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            LoadEnums()
            LoadToolBarActions()
            LoadGridActions()
            LoadInitialValues()
            LoadFormats()
            LoadEsquema()
            SettingFormFueraInventario()
            SettingGuardarHistoricoCosteVino()

            Me.NtbDiferenciaDesde.Value = Nothing
            Me.NtbDiferenciaDesde.TextBox.Clear()
            Me.NtbDiferenciaHasta.Value = Nothing
            Me.NtbDiferenciaHasta.TextBox.Clear()
        End If
    End Sub

    ''' <summary>
    ''' The out-of-inventory action is added to the wine grid only when the warehouse parameter
    ''' enables that feature.
    ''' </summary>
    Protected Overridable Sub SettingFormFueraInventario()
        Dim clsParam As New BdgParametro
        mFueraInventario = clsParam.BdgGestionFueraInventario()

        If mFueraInventario Then
            Me.GridVinos.AddSeparator()
            Me.GridVinos.Actions.Add(General.cnVINO_FUERA_INV, New ActionProcedure(AddressOf AccionVinoFueraInventario), ExpertisApp.GetIcon("data_previous.ico"))
        End If
    End Sub

    ''' <summary>
    ''' Both checkboxes are disabled, so they only show the parameter values and cannot change how
    ''' the calculation behaves.
    ''' </summary>
    Protected Overridable Sub SettingGuardarHistoricoCosteVino()
        Dim clsParam As New BdgParametro
        Me.mGuardarHistoricoCosteVino = clsParam.BdgGuardarHistoricoCosteVino()
        Me.chkHcoCostes.Checked = Me.mGuardarHistoricoCosteVino
        Me.chkHcoCostes.Enabled = False

        Me.mGuardarHistoricoCosteVinoDetallado = clsParam.BdgGuardarHistoricoCosteVinoDetallado()
        Me.chkHcoCostesDetallado.Checked = Me.mGuardarHistoricoCosteVinoDetallado
        Me.chkHcoCostesDetallado.Enabled = False
    End Sub

    ''' <summary>
    ''' Limits the family search to the selected type, when a type has been chosen.
    ''' </summary>
    Protected Overridable Sub advIDFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIDFamilia.SetPredefinedFilter
        If Length(Me.advDescTipo.Value) > 0 Then
            e.Filter.Add("IdTipo", FilterOperator.Equal, Me.advDescTipo.Value)
        End If
    End Sub

    ''' <summary>
    ''' Limits the subfamily search to the selected type and family; each condition is added only
    ''' when its value is set.
    ''' </summary>
    Protected Overridable Sub advIDSubfamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIDSubfamilia.SetPredefinedFilter
        If Length(Me.advDescTipo.Value) > 0 Then
            e.Filter.Add("IdTipo", FilterOperator.Equal, Me.advDescTipo.Value)
        End If
        If Length(Me.advIDFamilia.Value) > 0 Then
            e.Filter.Add("IdFamilia", FilterOperator.Equal, Me.advIDFamilia.Value)
        End If
    End Sub


    ''' <summary>
    ''' Unchecks all rows so no stale selection survives a new result. It then copies every
    ''' criterion that OnQueryExecuting stored in mFilter into the query arguments.
    ''' </summary>
    Protected Overridable Sub BdgCICosteVino_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) Handles Me.QueryExecuting
        Me.Grid.UnCheckAllRecords()

        For Each ifil As IFilter In Me.mFilter.InnerFilter
            e.Filter.Add(ifil)
        Next
    End Sub

    ''' <summary>
    ''' Decides whether to query the server, filter the data already loaded, or cancel. A cancel
    ''' from the confirmation leaves the grid and mFilter unchanged.
    ''' </summary>
    Protected Overrides Sub OnQueryExecuting(ByVal e As QueryExecutingEventArgs)

        Dim bln As Boolean = True

        ' The question is asked only when a calculation has been run and the local filter is off,
        ' because only a server query would replace the calculated rows.
        Select Case blnCalculoEjecutado AndAlso Not (Me.chkFiltroLocal.Checked)
            Case True
                If ExpertisApp.GenerateMessage("Se ha realizado el Cálculo de Coste, si realiza una nueva consulta de perderán los datos. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                    bln = False
                End If
            Case Else

        End Select

        If bln Then

            ' A new filter is built on every attempt, so criteria from an earlier query never
            ' carry over.
            Me.mFilter = New CIMntoFilter()

            Me.mFilter.Add("IDArticulo", FilterOperator.Equal, Me.advIDArticulo.Text, FilterType.String)
            Me.mFilter.Add("IDTipo", FilterOperator.Equal, Me.advDescTipo.Value, FilterType.String)
            Me.mFilter.Add("IDFamilia", FilterOperator.Equal, Me.advIDFamilia.Value, FilterType.String)
            Me.mFilter.Add("IDSubFamilia", FilterOperator.Equal, Me.advIDSubfamilia.Value, FilterType.String)

            ' Together, these two lines keep PorcenDifPrecio within the range from Desde to Hasta.
            Me.mFilter.Add("PorcenDifPrecio", FilterOperator.LessOrEqual, NtbDiferenciaHasta.Text, FilterType.Numeric)
            Me.mFilter.Add("PorcenDifPrecio", FilterOperator.GreaterOrEqual, NtbDiferenciaDesde.Text, FilterType.Numeric)

            Me.mFilter.Add("IDEstado", FilterOperator.Equal, Me.cbxEstado.Value, FilterType.String)
            ' Nz maps an empty combo to No, so both empty and No add no Activo condition and
            ' include inactive articles.
            If Nz(Me.cbxActivo.Value, enumBoolean.No) <> enumBoolean.No Then
                Me.mFilter.Add("Activo", FilterOperator.Equal, Me.cbxActivo.Value, FilterType.Boolean)
            End If

            If (Nz(Me.cboFabrica.Value, enumBoolean.No) <> enumBoolean.No) Then
                Me.mFilter.Add(cnColumnaFabrica, FilterOperator.Equal, Me.cboFabrica.Value, FilterType.Boolean)
            End If

            Me.mFilter.Add("IDAnada", FilterOperator.Equal, Me.advAnada.Text, FilterType.String)
            Me.mFilter.Add("IDColorVino", FilterOperator.Equal, Me.advColor.Text, FilterType.String)
            Me.mFilter.Add("IDMarcaComercial", FilterOperator.Equal, Me.advMarca.Text, FilterType.String)
            Me.mFilter.Add("IDCategoriaVino", FilterOperator.Equal, Me.advCategoria.Text, FilterType.String)
            Me.mFilter.Add("IDFormato", FilterOperator.Equal, Me.advFormato.Text, FilterType.String)
            Me.mFilter.Add("IDEmpresa", FilterOperator.Equal, Me.advEmpresa.Text, FilterType.String)

            ' Local mode cancels the server query and filters the snapshot instead. An empty or
            ' missing snapshot leaves the grid as it is.
            If Me.chkFiltroLocal.Checked() Then
                e.Cancel = True
                If Not IsNothing(Me.mCurrentData) AndAlso Me.mCurrentData.Rows.Count > 0 Then
                    ' Filtrar sobre los datos ya traidos
                    Dim dView As New DataView(Me.mCurrentData)
                    ' The same criteria are turned into an ADO row filter expression, so local and
                    ' server filtering use the same conditions.
                    dView.RowFilter = mFilter.InnerFilter.Compose(New AdoFilterComposer())

                    ' Matching rows are copied into a clone with the same schema. The grid then
                    ' gets a separate table and the snapshot in mCurrentData keeps every row.
                    Dim data As DataTable = mCurrentData.Clone()

                    For Each rVw As DataRowView In dView
                        data.Rows.Add(rVw.Row.ItemArray)
                    Next
                    Me.Grid.DataSource = data

                End If
            Else
                MyBase.OnQueryExecuting(e)
                ' A server query replaces the calculated data, so the confirmation is no longer
                ' needed afterwards.
                blnCalculoEjecutado = False
            End If
        Else
            e.Cancel = True
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Rows whose Fabrica flag is True get the factory style. Any other row has its style cleared
    ''' so a reused row does not keep it.
    ''' </summary>
    Protected Overridable Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        If (e.Row.Cells(cnColumnaFabrica).Value = True) Then
            e.Row.RowStyle = Me.Grid.FormatStyles("FormatStyleFabrica")
        Else
            e.Row.RowStyle = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Only clicks on a cell change the breakdown grid; clicks on headers or empty space leave it
    ''' as it is.
    ''' </summary>
    Protected Overridable Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        With Me.Grid
            Select Case .HitTest
                Case Janus.Windows.GridEX.GridArea.Cell
                    If Not IsNothing(VOArticulo.ArticuloDesglose) AndAlso VOArticulo.ArticuloDesglose.Rows.Count > 0 Then

                        Dim strFilter As Filter = New Filter
                        strFilter.Clear()
                        strFilter.Add("IDArticulo", FilterOperator.Equal, Grid.Value("IDArticulo"))

                        ' The filter is set on the breakdown table's DefaultView, so the wine grid
                        ' shows only the wines of the clicked article, e.g. IDArticulo A1 shows
                        ' only rows with IDArticulo A1.
                        VOArticulo.ArticuloDesglose.DefaultView.RowFilter = strFilter.Compose(New AdoFilterComposer)
                        BindEditEvents(VOArticulo.ArticuloDesglose)

                        Me.GridVinos.DataSource = VOArticulo.ArticuloDesglose.DefaultView
                    Else
                        ' Without a calculated breakdown, the wine grid is emptied.
                        Me.GridVinos.DataSource = Nothing
                    End If

            End Select
        End With

    End Sub

    ''' <summary>
    ''' A click on the BotonDesglose column cell opens the detailed cost for that wine, the same as
    ''' the grid action.
    ''' </summary>
    Protected Overridable Sub GridVinos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridVinos.Click
        If Me.GridVinos.HitTest = Janus.Windows.GridEX.GridArea.Cell Then
            Dim column As String = Me.GridVinos.ColumnFromPoint.Key
            If column = "BotonDesglose" Then
                AccionAbrirDesgloseCoste()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turning the filter on snapshots a copy of the current table. Turning it off restores a copy
    ''' of that snapshot, which undoes any local filtering.
    ''' </summary>
    Protected Overridable Sub chkFiltroLocal_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFiltroLocal.CheckedChanged
        If Me.chkFiltroLocal.Checked Then
            If Not IsNothing(Me.Grid.DataSource) Then
                ' The cast assumes the main grid is bound to a DataTable, which is how the query
                ' result and ProcesoFinalCosteCalculado bind it.
                mCurrentData = CType(Me.Grid.DataSource, DataTable).Copy()
            End If
        Else
            If Not mCurrentData Is Nothing Then
                Me.Grid.DataSource = mCurrentData.Copy()
            End If
        End If
        Me.lblAsterisco.Visible = Me.chkFiltroLocal.Checked
    End Sub

    ''' <summary>
    ''' Each toolbar action starts one of the calculation, update or export procedures below.
    ''' </summary>
    Protected Overridable Sub LoadToolBarActions()
        With Me.FormActions
            'Añadimos la acción al toolbar
            .Add("Cálculo Coste Bodega", New ActionProcedure(AddressOf AccionCalculoCosteBodega), ExpertisApp.GetIcon("Barrica.ico"))

            Me.AddSeparator()

            .Add("Actualizar Coste Estándar", New ActionProcedure(AddressOf AccionActualizarCosteEstandar), ExpertisApp.GetIcon("xCosteEstandar.ico"))

            Me.AddSeparator()
            .Add("Actualización completa de costes automática", New ActionProcedure(AddressOf AccionCalculoCompletoCostesTasas), ExpertisApp.GetIcon("xFacturacionVenta.ico"))

            Me.AddSeparator()
            .Add("Exportar a Excel Coste Completo", New ActionProcedure(AddressOf AccionExportExcelCosteCompleto), ExpertisApp.GetIcon("xMovimStock.ico"))
        End With
    End Sub

    Protected Overridable Sub LoadGridActions()
        Me.Grid.Actions.Add("Abrir Artículo", New ActionProcedure(AddressOf AccionAbrirArticulo), ExpertisApp.GetIcon("xArticulos.ico"))
        Me.Grid.Actions.Add("Exportar a Excel Coste Artículo", New ActionProcedure(AddressOf AccionExportExcelCosteArticulo), ExpertisApp.GetIcon("xMovimStock.ico"))

        Me.GridVinos.Actions.Add("Abrir Trazabilidad", New ActionProcedure(AddressOf AccionAbrirTrazabilidad), ExpertisApp.GetIcon("xConsultaMovim.ico"))
        Me.GridVinos.Actions.Add("Abrir Coste del Vino Detallado", New ActionProcedure(AddressOf AccionAbrirDesgloseCoste), ExpertisApp.GetIcon("drink_red.ico"))

        Me.GridVinos.Actions.Add("Exportar a Excel", New ActionProcedure(AddressOf AccionExportExcelVinos), ExpertisApp.GetIcon("xMovimStock.ico"))
    End Sub

    ''' <summary>
    ''' The form starts with no calculation run, so the first query does not ask for confirmation.
    ''' </summary>
    Protected Overridable Sub LoadInitialValues()
        Me.blnCalculoEjecutado = False
    End Sub

    Protected Overridable Sub LoadFormats()
        Me.lblAsterisco.ForeColor = Color.Red
    End Sub

    ''' <summary>
    ''' The schema name is retrieved through a server task with no argument.
    ''' </summary>
    Protected Overridable Sub LoadEsquema()
        ' Obtenemos el Esquema
        mEsquema = ExpertisApp.ExecuteTask(Of Object, String)(AddressOf Comunes.GetEsquemaBD, Nothing)
    End Sub

    ''' <summary>
    ''' Both combos are bound to the boolean enum: active defaults to Yes and factory defaults to
    ''' No.
    ''' </summary>
    Protected Overridable Sub LoadEnums()
        Me.cbxActivo.DataSource = New EnumData("enumBoolean")
        Me.cbxActivo.Value = enumBoolean.Si

        Me.cboFabrica.DataSource = New EnumData("enumBoolean")
        Me.cboFabrica.Value = enumBoolean.No

    End Sub

    ''' <summary>
    ''' Checks run in order and the first failure stops with its own message. At least one checked
    ''' row and a To date are required, and a factory From date is needed only if some checked row
    ''' has Fabrica True.
    ''' </summary>
    Protected Overridable Function ValidacionesPreviasCalculo() As Boolean
        ' Validaciones previas al cáculo
        If Me.Grid.CheckedRecordsCount <= 0 Then
            ExpertisApp.GenerateMessage("No se han seleccionado Artículos.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        ElseIf Length(CldFechaH.Value) = 0 Then
            ExpertisApp.GenerateMessage("No se ha indicado una Fecha Hasta.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        Else
            ' Counts the checked rows flagged as factory articles; a count of zero skips the
            ' factory date check.
            Dim query = From myRow As DataRow In Me.Grid.CheckedRecords Where myRow.Field(Of Boolean)(cnColumnaFabrica) Select myRow
            Dim intCount As Integer = query.Count
            If intCount > 0 Then
                If Length(Me.cldFechaFabricaD.Value) = 0 Then
                    ExpertisApp.GenerateMessage("No se ha indicado una Fecha de Fábrica Desde.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return False
                End If
            End If

            Return True
        End If
    End Function

    ''' <summary>
    ''' Builds the calculation request from the checked rows. It also sets the wait cursor, which
    ''' the caller must restore on every exit path.
    ''' </summary>
    Protected Overridable Function IniStCalculo() As BdgCosteVino.StCalculoCosteBodegaFechas
        Dim lstIDArticulo As New List(Of String)

        For Each dtRow As DataRow In Me.Grid.CheckedRecords.Rows
            lstIDArticulo.Add(dtRow("IdArticulo"))
        Next

        Dim Filtro As New Filter
        ' All checked article IDs go into one IN-list filter, so the calculation runs once for the
        ' whole selection.
        Filtro.Add(New InListFilterItem("IdArticulo", lstIDArticulo.ToArray(), FilterType.String))
        Me.Cursor = Cursors.WaitCursor

        ' Missing From dates default to 1 January 1900, so the range is open-ended. A missing To
        ' date defaults to today.
        Dim FDImputaciones As Date = CType(Nz(Me.cldFechaImputacionesD.Value, New Date(1900, 1, 1)), Date)
        Dim FDFabrica As Date = CType(Nz(Me.cldFechaFabricaD.Value, New Date(1900, 1, 1)), Date)
        Dim FH As Date = CType(Nz(Me.CldFechaH.Value, Today), Date)
        ' True unless both history flags are set. For example, detailed history off gives Not
        ' (True And False), which is True.
        Dim NoGuardarHco As Boolean = Not (Me.mGuardarHistoricoCosteVino And Me.mGuardarHistoricoCosteVinoDetallado)

        ' A new calculation makes any breakdowns fetched earlier out of date.
        Me.DesglosesCargados = False
        Dim st As New BdgCosteVino.StCalculoCosteBodegaFechas(Filtro, FDImputaciones, FDFabrica, FH, NoGuardarHco, Me.IdSocket)

        Return st
    End Function

    ''' <summary>
    ''' Loads the result into the grids, reports the elapsed time and switches on local filtering.
    ''' Afterwards, a server query needs confirmation and further filtering works on the calculated
    ''' rows.
    ''' </summary>
    Protected Overridable Sub ProcesoFinalCosteCalculado(ByVal FechaHoraIniciado As DateTime)
        Me.Cursor = Cursors.Default

        If Not (VOArticulo.Articulo Is Nothing) AndAlso VOArticulo.Articulo.Rows.Count > 0 Then
            Me.Grid.UnCheckAllRecords()

            ' A copy is bound so the result in VOArticulo stays unchanged when the user checks
            ' rows or filters locally.
            Dim dt As DataTable = VOArticulo.Articulo.Copy()
            Me.Grid.AddCheckColumnToDataSource(dt)
            Me.Grid.DataSource = dt
            ' The wine grid is emptied until an article is clicked again, because its old view
            ' belonged to the previous data.
            Me.GridVinos.DataSource = Nothing
            If Me.chkFiltroLocal.Checked Then
                mCurrentData = dt.Copy()
            End If
        End If

        ' The message shows only the Hours, Minutes and Seconds parts of the elapsed TimeSpan.
        Dim hora As TimeSpan = DateTime.Now.Subtract(FechaHoraIniciado)

        ExpertisApp.GenerateMessage("Proceso finalizado: {0} horas, {1} minutos y {2} segundos.", MessageBoxButtons.OK, MessageBoxIcon.Information, hora.Hours, hora.Minutes, hora.Seconds)

        blnCalculoEjecutado = True
        ' If the box was unchecked, this raises CheckedChanged, which snapshots the newly bound
        ' table into mCurrentData. If it was already checked, the snapshot was taken just above.
        Me.chkFiltroLocal.Checked = True

        ' Column captions show the To date the quantities were calculated for, or today when no
        ' date is set.
        Dim txt As String = "Cantidad " & Nz(CldFechaH.Value, Today).ToShortDateString()
        Me.Grid.Columns("CantidadActual").Caption = ExpertisApp.Traslate(txt)
        Me.GridVinos.Columns("CantidadActual").Caption = ExpertisApp.Traslate(txt)
    End Sub

    ''' <summary>
    ''' The start time is taken before validation, so the elapsed time includes building the request
    ''' as well as the server task.
    ''' </summary>
    Protected Overridable Sub AccionCalculoCosteBodega()
        Dim FechaHoraIniciado As DateTime = DateTime.Now
        ' Validaciones previas
        If Not ValidacionesPreviasCalculo() Then Return

        Dim st As BdgCosteVino.StCalculoCosteBodegaFechas = IniStCalculo()

        VOArticulo = ExpertisApp.ExecuteTask(Of BdgCosteVino.StCalculoCosteBodegaFechas, ArticuloVino)(AddressOf BdgCosteVino.CalculoCosteBodegaFechas, st)

        ProcesoFinalCosteCalculado(FechaHoraIniciado)
    End Sub

    ''' <summary>
    ''' Appends the result's errors to the end of Errores. For example, 2 existing plus 3 new grow
    ''' the array to length 5 and fill it from index 2; an empty array with 3 new fills indices 0 to
    ''' 2.
    ''' </summary>
    Protected Overridable Sub AnadeErrorLog(ByRef Errores() As ClassErrors, ByVal log As BdgCosteVino.DataActualizarCosteEstandarResult)
        If Not (log Is Nothing) AndAlso Not (log.Errores Is Nothing) AndAlso log.Errores.Count > 0 Then
            ReDim Preserve Errores(Errores.Length - 1 + log.Errores.Count)

            Dim i As Integer = Errores.Length - log.Errores.Count
            For Each t As ClassErrors In log.Errores
                Errores(i) = t
                i = i + 1
            Next
        End If
    End Sub

    ''' <summary>
    ''' Runs the full cost and rate update. The dialog supplies the start date and the flags for
    ''' which rates and prices to update, wrapped around the ordinary calculation request.
    ''' </summary>
    Protected Overridable Sub AccionCalculoCompletoCostesTasas()
        ' Validaciones previas
        If Not ValidacionesPreviasCalculo() Then Return

        Dim st As BdgCosteVino.StCalculoCosteBodegaFechas = IniStCalculo()
        Dim stc As BdgCosteVino.StCalculoCosteCompletoBodegaFechas
        Dim frm As New frmLimCalcCosteCompleto
        ' The dialog suggests the first day of the To date's month, e.g. 15/03 gives 01/03.
        ' ValidacionesPreviasCalculo has already ensured the To date is set.
        frm.SetFD(DateSerial(Year(CType(CldFechaH.Value, Date)), Month(CType(CldFechaH.Value, Date)), 1))
        frm.SetFH(CldFechaH.Value)
        If frm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            stc = New BdgCosteVino.StCalculoCosteCompletoBodegaFechas(st)
            stc.FechaDesdeCompleto = frm.GetFD()
            stc.ActualizarTasaCosteCentros = frm.GetCC()
            stc.ActualizarTasaCosteOperarios = frm.GetCO()
            stc.ActualizarTasaCosteMateriales = frm.GetCM()
            stc.ActualizarCosteEstanciaNave = frm.GetEN()
            stc.SobreescribirCosteEstanciaNave = frm.GetSobreescribirEN()
            stc.CalcularPrecioCoste = frm.GetCalcPC()
            stc.ActualizarPrecioCoste = frm.GetActPC()
            stc.ActualizarAlbaranesVenta = frm.GetAV()
        Else
            ' IniStCalculo set the wait cursor before the dialog, so a cancel must restore it
            ' here.
            Me.Cursor = Cursors.Default
            Exit Sub
        End If


        Me.Cursor = Cursors.WaitCursor
        Dim FechaHoraIniciado As DateTime = DateTime.Now
        Dim vocstc As BdgCosteVino.StCalculoCosteCompletoBodegaResultado = ExpertisApp.ExecuteTask(Of BdgCosteVino.StCalculoCosteCompletoBodegaFechas, BdgCosteVino.StCalculoCosteCompletoBodegaResultado)(AddressOf BdgCosteVino.CalculoCompletoCostesTasas, stc)

        ' The article result is read from the combined result before the final processing loads it
        ' into the grids.
        VOArticulo = vocstc.AV

        ProcesoFinalCosteCalculado(FechaHoraIniciado)

        ' Starts from an empty array so AnadeErrorLog can grow it. Errors are shown only after the
        ' grids are reloaded.
        Dim err() As ClassErrors = New ClassErrors() {}
        AnadeErrorLog(err, vocstc.log)

        Me.Cursor = Cursors.Default


        If (Not err Is Nothing) And (err.Length > 0) Then
            Dim frmErr As New frmMostrarErrores()
            frmErr.Errores = err
            frmErr.ShowDialog()
        End If
        Me.UnCheckAllRecords()
    End Sub

    ''' <summary>
    ''' Updates the standard cost of the checked articles from the calculated cost. It repeats the
    ''' basic selection and date checks and then refuses a To date inside a closed inventory period.
    ''' </summary>
    Protected Overridable Sub AccionActualizarCosteEstandar()

        If Me.Grid.CheckedRecordsCount <= 0 Then
            ExpertisApp.GenerateMessage("No se han seleccionado Artículos.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ElseIf Length(CldFechaH.Value) = 0 Then
            ExpertisApp.GenerateMessage("No se ha indicado una Fecha Hasta.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            ' comprobación de fecha en periodo cerrado
            Dim frPeriodoCerrado As Cyrinex.Expertis.Engine.Filter = New Cyrinex.Expertis.Engine.Filter()
            ' Matches any closing period whose FechaDesde is on or before the To date and whose
            ' FechaHasta is on or after it, i.e. a period that contains the date.
            frPeriodoCerrado.Add(New Cyrinex.Expertis.Engine.DateFilterItem("FechaDesde", Cyrinex.Expertis.Engine.FilterOperator.LessOrEqual, CldFechaH.Value))
            frPeriodoCerrado.Add(New Cyrinex.Expertis.Engine.DateFilterItem("FechaHasta", Cyrinex.Expertis.Engine.FilterOperator.GreaterOrEqual, CldFechaH.Value))
            Dim engData As BE.DataEngine = New Cyrinex.Expertis.Engine.BE.DataEngine()
            Dim dtPeriodoCerrado As Data.DataTable = engData.Filter("vNegCierreInventarioFechaUltimoCierre", frPeriodoCerrado)
            If (Not dtPeriodoCerrado Is Nothing) AndAlso (dtPeriodoCerrado.Rows.Count > 0) Then
                ExpertisApp.GenerateMessage("La Fecha Hasta pertenece a un periodo cerrado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            Dim dtc As DataTable = Me.Grid.CheckedRecords
            ' Checked rows with a zero unit cost would set the standard price to zero, so the user
            ' must confirm with OK to go on.
            Dim cogc As DataRow() = dtc.Select("CosteUnit='0'")
            If (Not cogc Is Nothing) AndAlso (cogc.Length > 0) Then
                If ExpertisApp.GenerateMessage("Existen artículos que tienen el Coste Unitario calculado a cero, el Precio Estándar se pondrá a cero. ¿Desea continuar?", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) <> Windows.Forms.DialogResult.OK Then
                    Exit Sub
                End If
            End If

            Dim FechaHoraIniciado As DateTime = DateTime.Now
            Me.Cursor = Cursors.WaitCursor

            Dim ArticuloActualizados As Integer = 0
            ' An array declared with upper bound -1 is empty, so AnadeErrorLog can append to it.
            Dim Errores(-1) As ClassErrors

            Dim lstIDArticulo As New List(Of String)

            For Each dtRow As DataRow In dtc.Rows
                lstIDArticulo.Add(dtRow("IdArticulo"))
            Next
            ' Unlike IniStCalculo, missing From dates default to Date.MinValue here.
            Dim da As BdgCosteVino.DataActualizarCosteEstandarList = New BdgCosteVino.DataActualizarCosteEstandarList(lstIDArticulo, CldFechaH.Value, Nz(Me.cldFechaFabricaD.Value, Date.MinValue), Nz(Me.cldFechaImputacionesD.Value, Date.MinValue), Me.IdSocket)

            Dim st As BdgCosteVino.DataActualizarCosteEstandarResult = ExpertisApp.ExecuteTask(Of BdgCosteVino.DataActualizarCosteEstandarList, BdgCosteVino.DataActualizarCosteEstandarResult)(AddressOf BdgCosteVino.ActualizacionCosteEstandarList, da)

            If Not st Is Nothing Then
                AnadeErrorLog(Errores, st)
                If Not st.ArticulosActualizados Is Nothing AndAlso st.ArticulosActualizados.Count > 0 Then
                    ArticuloActualizados = ArticuloActualizados + st.ArticulosActualizados.Count
                End If
            End If

            ' The error dialog opens only when errors were collected. The summary appears only
            ' when at least one article was updated.
            Dim frmErr As New frmMostrarErrores()
            frmErr.Errores = Errores
            Me.Cursor = Cursors.Default

            If frmErr.Errores.Length > 0 Then
                frmErr.ShowDialog()
            End If

            If ArticuloActualizados > 0 Then
                Dim hora As TimeSpan = DateTime.Now.Subtract(FechaHoraIniciado)

                ExpertisApp.GenerateMessage("Actualización Terminada.{0}Se han actualizado {1} artículos.{2}{3} horas, {4} minutos y {5} segundos.", MessageBoxButtons.OK, MessageBoxIcon.Information, vbCrLf, ArticuloActualizados, vbCrLf, hora.Hours, hora.Minutes, hora.Seconds)
            End If

            Me.UnCheckAllRecords()
        End If
    End Sub

    ''' <summary>
    ''' Closes an open article form first so it reopens filtered on the selected article.
    ''' </summary>
    Protected Overridable Sub AccionAbrirArticulo()
        Dim formName As String = "MARTICULO"
        If ExpertisApp.IsFormOpen(formName) Then ExpertisApp.CloseForm(formName)
        ExpertisApp.OpenForm(formName, New StringFilterItem("IDArticulo", Me.Grid.GetValue("IDArticulo")))
    End Sub

    ''' <summary>
    ''' Opens the traceability query for the selected wine row's article and batch.
    ''' </summary>
    Protected Overridable Sub AccionAbrirTrazabilidad()
        With Me.GridVinos
            Dim args As New Hashtable
            args.Add("IDArticulo", .GetValue("IDArticulo"))
            args.Add("Lote", .GetValue("Lote"))
            args.Add("Producto", True)

            ' A wine ID is added only when it is present, not DBNull and not the empty Guid, so
            ' the query is never limited to a wine that does not exist.
            If .GetValue("IDVino") IsNot Nothing _
             AndAlso Not DBNull.Value.Equals(.GetValue("IDVino")) _
             AndAlso Not .GetValue("IDVino").Equals(Guid.Empty) Then
                args.Add("IDVinos", New Guid() {.GetValue("IDVino")})
            End If

            General.AbrirConsultaTrazabilidad(args)
        End With
    End Sub

    ''' <summary>
    ''' The date arguments are passed only when set, so the detailed cost form gets the same range
    ''' as this calculation. An open instance is closed first so it reopens on the selected wine.
    ''' </summary>
    Protected Overridable Sub AccionAbrirDesgloseCoste()
        Dim args As New Hashtable
        If Length(Me.cldFechaImputacionesD.Value) > 0 Then args.Add("FechaDesde", Me.cldFechaImputacionesD.Value)
        If Length(Me.CldFechaH.Value) > 0 Then args.Add("FechaHasta", Me.CldFechaH.Value)

        Dim formName As String = "BDGCOSTE"
        If ExpertisApp.IsFormOpen(formName) Then ExpertisApp.CloseForm(formName)
        ExpertisApp.OpenForm(formName, New GuidFilterItem("IDVino", FilterOperator.Equal, Me.GridVinos.GetValue("IDVino")), args)
    End Sub

    ''' <summary>
    ''' The selected wine's ID is converted to a Guid and passed to the out-of-inventory procedure.
    ''' </summary>
    Protected Overridable Sub AccionVinoFueraInventario()
        Dim GuidVino As Guid
        Dim objVino As Object = Me.GridVinos.GetValue("IDVino")

        GuidVino = CType(objVino, Guid)
        General.VinoFueraInventario(GuidVino)
    End Sub

    Protected Overridable Sub AccionExportExcelVinos()
        ' The wine grid is bound to a DataView in Grid_Click, so the rows the view shows are taken from it.
        ExportToExcel(CType(Me.GridVinos.DataSource, DataView).ToTable())
    End Sub

    Protected Overridable Sub AccionExportExcel()
        ExportToExcel(CType(Me.GridVinos.DataSource, DataTable))
    End Sub

    ''' <summary>
    ''' An empty table shows a message instead of creating a workbook.
    ''' </summary>
    Protected Overridable Sub ExportToExcel(ByVal dt As DataTable)
        If dt.Rows.Count > 0 Then
            Util.DataTableToExcel(dt)
        Else
            ExpertisApp.GenerateMessage("No hay datos para exportar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Exports the calculated result, one table per sheet. With an article ID, each sheet holds
    ''' only that article's rows; without one, every row is exported.
    ''' </summary>
    Protected Overridable Sub AccionExportExcelCosteCompleto(Optional ByVal stIDArticulo As String = "")
        If Not (VOArticulo Is Nothing) AndAlso Not (VOArticulo.Articulo Is Nothing) Then
            Dim xlApp As Object = Nothing
            Dim xlBook As Object = Nothing

            Try
                Dim blnNoGuardarHco As Boolean = Not (Me.mGuardarHistoricoCosteVino And Me.mGuardarHistoricoCosteVinoDetallado)
                ' Breakdowns are fetched only when history is saved and they are not loaded yet.
                ' Otherwise the tables returned by the calculation are used as they are.
                If Not blnNoGuardarHco And Not Me.DesglosesCargados Then
                    VOArticulo.DesgloseMateriales = clsCosteVino.GetDatos("DesgloseMateriales", IdSocket, stIDArticulo)
                    VOArticulo.DesgloseMOD = clsCosteVino.GetDatos("DesgloseMOD", IdSocket, stIDArticulo)
                    VOArticulo.DesgloseCentros = clsCosteVino.GetDatos("DesgloseCentros", IdSocket, stIDArticulo)
                    VOArticulo.DesgloseVarios = clsCosteVino.GetDatos("DesgloseVarios", IdSocket, stIDArticulo)
                    VOArticulo.DesgloseCompras = clsCosteVino.GetDatos("DesgloseCompras", IdSocket, stIDArticulo)
                    VOArticulo.DesgloseElaboracion = clsCosteVino.GetDatos("DesgloseElaboracion", IdSocket, stIDArticulo)
                    VOArticulo.DesgloseUva = clsCosteVino.GetDatos("DesgloseUva", IdSocket, stIDArticulo)
                    VOArticulo.DesgloseInicial = clsCosteVino.GetDatos("DesgloseInicial", IdSocket, stIDArticulo)
                    VOArticulo.DesgloseEstancia = clsCosteVino.GetDatos("DesgloseEstancia", IdSocket, stIDArticulo)
                    ' Only a full fetch marks the breakdowns as loaded. A fetch for one article
                    ' holds only its rows, so a later full export fetches them again.
                    If Length(stIDArticulo) < 1 Then
                        Me.DesglosesCargados = True
                    End If
                End If

                ' Both the fetches and the Excel start-up are inside the Try, so a failure in
                ' either shows the message and exports nothing.
                xlApp = CreateObject("Excel.Application")

            Catch ex As Exception
                MsgBox(ex.Message)
                Exit Sub
            End Try

            xlBook = xlApp.Workbooks.Add

            ' books
            If Length(stIDArticulo) = 0 Then
                ' Todos los datos
                DataTableToExcelSheet(VOArticulo.Articulo, xlBook, 1, "ARTICULOS")
                ' Sheets are written in ascending order because DataTableToExcelSheet adds a
                ' missing sheet after the one before it.
                DataTableToExcelSheet(VOArticulo.ArticuloDesglose, xlBook, 2, "VINOS")
                DataTableToExcelSheet(VOArticulo.DesgloseMateriales, xlBook, 3, "MATERIALES")
                DataTableToExcelSheet(VOArticulo.DesgloseMOD, xlBook, 4, "MANO DE OBRA")
                DataTableToExcelSheet(VOArticulo.DesgloseCentros, xlBook, 5, "CENTROS")
                DataTableToExcelSheet(VOArticulo.DesgloseVarios, xlBook, 6, "VARIOS")
                DataTableToExcelSheet(VOArticulo.DesgloseCompras, xlBook, 7, "COMPRAS")
                DataTableToExcelSheet(VOArticulo.DesgloseElaboracion, xlBook, 8, "ELABORACION")
                DataTableToExcelSheet(VOArticulo.DesgloseUva, xlBook, 9, "UVA")
                DataTableToExcelSheet(VOArticulo.DesgloseInicial, xlBook, 10, "INICIAL")
                DataTableToExcelSheet(VOArticulo.DesgloseEstancia, xlBook, 11, "ESTANCIA")

            Else
                ' Solo el Vino Seleccionado
                Dim strFilter As Filter

                strFilter = New Filter
                strFilter.Add("IdArticulo", stIDArticulo)
                ' Articles and wines are matched on IdArticulo, while the breakdown tables are
                ' matched on IdArticuloVino.
                Dim flArt As String = strFilter.Compose(New AdoFilterComposer)

                strFilter.Clear()
                strFilter.Add("IdArticuloVino", stIDArticulo)
                Dim flVino As String = strFilter.Compose(New AdoFilterComposer)

                Dim selArt() As DataRow = VOArticulo.Articulo.Select(flArt)
                Dim selAV() As DataRow = VOArticulo.ArticuloDesglose.Select(flArt)
                Dim selDM() As DataRow = VOArticulo.DesgloseMateriales.Select(flVino)
                Dim selDMOD() As DataRow = VOArticulo.DesgloseMOD.Select(flVino)
                Dim selDC() As DataRow = VOArticulo.DesgloseCentros.Select(flVino)
                Dim selDV() As DataRow = VOArticulo.DesgloseVarios.Select(flVino)
                Dim selDCOM() As DataRow = VOArticulo.DesgloseCompras.Select(flVino)
                Dim selDE() As DataRow = VOArticulo.DesgloseElaboracion.Select(flVino)
                Dim selDU() As DataRow = VOArticulo.DesgloseUva.Select(flVino)
                Dim selDI() As DataRow = VOArticulo.DesgloseInicial.Select(flVino)
                Dim selDES() As DataRow = VOArticulo.DesgloseEstancia.Select(flVino)

                ' CopyToDataTable throws on an empty selection, so an empty match exports a schema
                ' clone that still writes the column headings.
                DataTableToExcelSheet(If(selArt.Length > 0, selArt.CopyToDataTable(), VOArticulo.Articulo.Clone()), xlBook, 1, "ARTICULOS")
                DataTableToExcelSheet(If(selAV.Length > 0, selAV.CopyToDataTable(), VOArticulo.ArticuloDesglose.Clone()), xlBook, 2, "VINOS")
                DataTableToExcelSheet(If(selDM.Length > 0, selDM.CopyToDataTable(), VOArticulo.DesgloseMateriales.Clone()), xlBook, 3, "MATERIALES")
                DataTableToExcelSheet(If(selDMOD.Length > 0, selDMOD.CopyToDataTable(), VOArticulo.DesgloseMOD.Clone()), xlBook, 4, "MANO DE OBRA")
                DataTableToExcelSheet(If(selDC.Length > 0, selDC.CopyToDataTable(), VOArticulo.DesgloseCentros.Clone()), xlBook, 5, "CENTROS")
                DataTableToExcelSheet(If(selDV.Length > 0, selDV.CopyToDataTable(), VOArticulo.DesgloseVarios.Clone()), xlBook, 6, "VARIOS")
                DataTableToExcelSheet(If(selDCOM.Length > 0, selDCOM.CopyToDataTable(), VOArticulo.DesgloseCompras.Clone()), xlBook, 7, "COMPRAS")
                DataTableToExcelSheet(If(selDE.Length > 0, selDE.CopyToDataTable(), VOArticulo.DesgloseElaboracion.Clone()), xlBook, 8, "ELABORACION")
                DataTableToExcelSheet(If(selDU.Length > 0, selDU.CopyToDataTable(), VOArticulo.DesgloseUva.Clone()), xlBook, 9, "UVA")
                DataTableToExcelSheet(If(selDI.Length > 0, selDI.CopyToDataTable(), VOArticulo.DesgloseInicial.Clone()), xlBook, 10, "INICIAL")
                DataTableToExcelSheet(If(selDES.Length > 0, selDES.CopyToDataTable(), VOArticulo.DesgloseEstancia.Clone()), xlBook, 11, "ESTANCIA")

            End If

            ' The first sheet is activated. The workbook is then made visible and handed to the
            ' user, so Excel stays open after the references are released.
            If xlBook.Worksheets.Count > 0 Then
                xlBook.Worksheets(1).Activate()
            End If
            xlApp.Visible = True
            xlApp.UserControl = True
            xlBook = Nothing
            xlApp = Nothing
            System.GC.Collect()
        Else
            ExpertisApp.GenerateMessage("No hay datos cálculados", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Length returns a number, which is used as a Boolean here: any non-zero length exports that
    ''' article's cost.
    ''' </summary>
    Protected Overridable Sub AccionExportExcelCosteArticulo()
        If Length(Me.Grid.GetValue("IDArticulo")) Then
            AccionExportExcelCosteCompleto(CStr(Me.Grid.GetValue("IDArticulo")))
        End If
    End Sub

    ''' <summary>
    ''' Writes one table to the sheet at position intSheet, adding the sheet after the previous one
    ''' when the book has fewer sheets. Headings go in row 1 and data from row 2.
    ''' </summary>
    Protected Overridable Sub DataTableToExcelSheet(ByVal dt As DataTable, ByVal oBook As Object, ByVal intSheet As Integer, ByVal strName As String)
        Dim oSheet As Object = Nothing, col As DataColumn, row As DataRow, i As Int32, j As Int32

        If oBook.Worksheets.Count < intSheet Then
            oBook.Worksheets.Add(, oBook.Worksheets(intSheet - 1))
        End If

        oSheet = oBook.Worksheets(intSheet)
        oSheet.Name = strName

        If Not (dt Is Nothing) Then
            ' The columns are copied into an array so both loops below index the same fixed order.
            Dim cols() As DataColumn = New DataColumn() {}
            For Each col In dt.Columns
                ReDim Preserve cols(cols.Length)
                cols(cols.Length - 1) = col
            Next

            ' column headings
            For i = 0 To cols.Length - 1
                col = cols(i)

                oSheet.Cells(1, i + 1).Value = col.ColumnName
                If col.DataType Is GetType(String) Then
                    ' String columns are formatted as text, so Excel keeps their values as typed
                    ' instead of converting them to numbers or dates.
                    oSheet.Columns(i + 1).NumberFormat = "@"
                End If
            Next

            ' rows
            If dt.Rows.Count > 0 Then
                ' All values are collected in one 2D array and written in a single range
                ' assignment. For example, 3 rows and 4 columns fill A2:D4.
                Dim arr(dt.Rows.Count() - 1, cols.Length - 1) As Object
                For i = 0 To dt.Rows.Count - 1
                    row = dt.Rows(i)

                    For j = 0 To cols.Length - 1
                        If cols(j).DataType Is GetType(System.Guid) Then
                            ' Guid values are written as their string form.
                            arr(i, j) = row(cols(j)).ToString()
                        Else
                            arr(i, j) = row(cols(j))
                        End If
                    Next
                Next

                oSheet.Range("A2").Resize(arr.GetLength(0), arr.GetLength(1)).Value = arr
            End If
        End If

        ' The sheet reference is released so the caller's cleanup can free the COM object.
        oSheet = Nothing
    End Sub

End Class
