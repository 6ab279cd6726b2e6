' Window that lists invoice lines with sales-representative commission data and lets the user
' liquidate or cancel the liquidation of the rows they check. At load, mblnFacturado is read from
' the ERP parameters and decides three things: which checked rows count as pending or liquidated,
' which report is printed after liquidating, and how the "Liquidado" filter becomes a query
' condition. Both toolbar actions share one path: take the checked grid rows, prune them with
' TratarMarcados, run the business task, then uncheck all rows and re-run the query so the grid
' shows the new state.
Option Compare Text

Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class LiquidRepres
    Inherits Engine.UI.CIMnto

    ''' <summary>
    ''' True when liquidation is tracked per invoice through IDLiquidacion; False when it is tracked
    ''' per collection through ImpALiquidar and EstadoComision.
    ''' </summary>
    Protected mblnFacturado As Boolean

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

#End Region


    Private Sub LiquidRepres_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Datos del ERP
        LoadERPData()
        ' Cargar enums
        LoadEnums()
        ' Cargar acciones de la tool bar
        LoadToolbarActions()
        ' Cargar acciones del grid
        LoadGridActions()
        ' Cargar filtro inicial
        LoadInitFilterCriteria()
    End Sub

    Private Sub LoadERPData()
        Dim oParam As New Business.General.Parametro

        mblnFacturado = oParam.LiquidacionRepresentante

    End Sub

    Private Sub LoadEnums()
        Me.fwiEstado.DataSource = EnumData.EnumView("enumfvcEstado")
        Me.fwiLiquidado.DataSource = EnumData.EnumView("enumBoolean")
    End Sub

    Private Sub LoadToolbarActions()
        ' Liquidar representante
        Me.FormActions.Add("Liquidar Representante", AddressOf LiquidarRepresentante)
        ' Anular liquidación
        Me.FormActions.Add("Anular Liquidación", AddressOf AnularLiquidacion)
    End Sub

    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Ver Factura", AddressOf AccionVerFactura, ExpertisApp.GetIcon("xFacturaVenta.ico"))
    End Sub

    Private Sub LoadInitFilterCriteria()
        ' All means no liquidation condition is added to the query. This is also the value
        ' restored when the user clears the filter.
        Me.fwiLiquidado.Value = BusinessEnum.enumBoolean.All
    End Sub

    Private Sub LiquidarRepresentante()
        Dim dtLiquidados As DataTable
        Dim frmImportes As frmImportesRep
        Dim dtLiquidacion As DataTable
        Dim rptInforme As Report
        Dim rptInformeCobro As Report

        If Me.Grid.CheckedRecordsCount > 0 Then
            dtLiquidados = Me.Grid.CheckedRecords
            ' Prunes the table in place, so its row count afterwards is how many checked rows
            ' actually qualify.
            TratarMarcados(dtLiquidados, True)
            If dtLiquidados.Rows.Count > 0 Then
                ' Fewer remaining rows than checked rows means some were discarded; the user is
                ' told but the process continues with the rest.
                If Not (Me.Grid.CheckedRecordsCount = dtLiquidados.Rows.Count) Then
                    ExpertisApp.GenerateMessage("Sólo se tendrán en cuenta aquellas líneas que no estén liquidadas.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                frmImportes = New frmImportesRep
                frmImportes.Source = dtLiquidados.DefaultView
                ' Nothing is liquidated unless the amounts dialog is accepted; cancelling leaves
                ' the checks and the grid unchanged.
                If frmImportes.ShowDialog = DialogResult.OK Then
                    dtLiquidacion = ExpertisApp.ExecuteTask(Of DataTable, DataTable)(AddressOf Business.Negocio.Liquidacion.LiquidarRepresentante, dtLiquidados)
                    If Me.mblnFacturado = True Then
                        rptInforme = New Report("ILIQREP")
                        rptInforme.ExportOptions.PromptUser = True
                        ' FiltroInforme limits the report to the liquidation IDs returned by the
                        ' task.
                        rptInforme.Filter.Add(FiltroInforme(dtLiquidacion))
                        ExpertisApp.OpenReport(rptInforme)
                    Else
                        rptInformeCobro = New Report("ILIQREPCOBRO")
                        rptInformeCobro.ExportOptions.PromptUser = True
                        rptInformeCobro.Filter.Add(FiltroInforme(dtLiquidacion))
                        ExpertisApp.OpenReport(rptInformeCobro)
                    End If
                    ' Unchecking and re-querying makes the liquidated rows reload with their new
                    ' IDLiquidacion and formatting.
                    Me.UnCheckAllRecords()
                    Me.Execute()
                End If
            Else
                ExpertisApp.GenerateMessage("No hay información pendiente de liquidar.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Else
            ExpertisApp.GenerateMessage("No se ha marcado ningún registro.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Removes the rows that must not be processed. Rows with no MarcaRepresentante are always
    ''' removed. When liquidating, per-invoice mode drops rows that already have an IDLiquidacion,
    ''' and per-collection mode drops rows whose ImpALiquidar is 0. When cancelling, rows without an
    ''' IDLiquidacion are dropped.
    ''' </summary>
    Private Sub TratarMarcados(ByRef dtMarcados As DataTable, ByVal blnLiquidar As Boolean)
        Dim drRow As DataRow

        ' Select returns a separate array of rows, so removing rows from the table inside the loop
        ' does not disturb the iteration.
        For Each drRow In dtMarcados.Select
            If Length(drRow("MarcaRepresentante")) > 0 Then
                If blnLiquidar = True Then
                    If mblnFacturado = True Then
                        If Length(drRow("IDLiquidacion")) > 0 Then
                            dtMarcados.Rows.Remove(drRow)
                        End If
                    Else
                        If drRow("ImpALiquidar") = 0 Then
                            dtMarcados.Rows.Remove(drRow)
                        End If
                    End If
                Else
                    If Length(drRow("IDLiquidacion")) = 0 Then
                        dtMarcados.Rows.Remove(drRow)
                    End If
                End If
            Else
                dtMarcados.Rows.Remove(drRow)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds an OR filter with one item per distinct IDLiquidacion. Rows are selected with
    ''' IDLiquidacion set and sorted by it, so duplicates are adjacent and a comparison with the
    ''' previous ID is enough. For example, IDs 5, 5, 7 give items for 5 and 7. It returns Nothing
    ''' for a missing or empty table.
    ''' </summary>
    Private Function FiltroInforme(ByVal dtLiquidacion As DataTable) As Filter
        Dim oFilter As Filter
        Dim lngId As Integer
        Dim oFiltroInterno As Filter
        Dim drLiquidacion As DataRow

        oFilter = New Filter(FilterUnionOperator.Or)

        If Not (dtLiquidacion Is Nothing) AndAlso dtLiquidacion.Rows.Count > 0 Then
            oFiltroInterno = New Filter
            ' False selects rows whose IDLiquidacion is not null, the same meaning this item has
            ' in the query filter below.
            oFiltroInterno.Add(New IsNullFilterItem("IDLiquidacion", False))
            For Each drLiquidacion In dtLiquidacion.Select(oFiltroInterno.Compose(New AdoFilterComposer), "IDLiquidacion")
                If lngId <> drLiquidacion("IDLiquidacion") Then
                    oFilter.Add(New NumberFilterItem("IDLiquidacion", drLiquidacion("IDLiquidacion")))
                    lngId = drLiquidacion("IDLiquidacion")
                End If
            Next
            Return oFilter
        Else
            Return Nothing
        End If
    End Function

    Private Sub AnularLiquidacion()
        Dim dtLiquidacion As DataTable
        Dim oLiquidacion As Business.Negocio.Liquidacion

        If Me.Grid.CheckedRecordsCount > 0 Then
            Me.Cursor = Cursors.WaitCursor
            dtLiquidacion = Me.Grid.CheckedRecords
            ' In cancel mode only rows that already carry an IDLiquidacion remain.
            TratarMarcados(dtLiquidacion, False)
            If dtLiquidacion.Rows.Count > 0 Then
                If Not (Me.Grid.CheckedRecordsCount = dtLiquidacion.Rows.Count) Then
                    ExpertisApp.GenerateMessage("Sólo se tendrán en cuenta aquellas líneas que estén liquidadas.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
                oLiquidacion = New Business.Negocio.Liquidacion
                ' The task receives the pruned table, so only liquidated rows are cancelled.
                ExpertisApp.ExecuteTask(Of DataTable)(AddressOf oLiquidacion.AnularLiquidacion, dtLiquidacion)
                ExpertisApp.GenerateMessage("Anulación realizada con éxito.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ExpertisApp.GenerateMessage("Las líneas seleccionadas no están liquidadas.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            ' The grid is unchecked and refreshed even when no checked row qualified.
            Me.UnCheckAllRecords()
            Me.Execute()
            Me.Cursor = Cursors.Default
        Else
            ExpertisApp.GenerateMessage("No se ha marcado ningún registro.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Private Sub AccionVerFactura()
        ' Opens the invoice form filtered to the IDFactura of the grid's current row.
        ExpertisApp.OpenForm("MFACTV", New NumberFilterItem("IDFactura", Me.Grid.GetValue("IDFactura")))
    End Sub

    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As RowLoadEventArgs) Handles Grid.FormattingRow
        ' Rows with an IDLiquidacion are shown in the FmtLiquidado style.
        If Length(e.Row.Cells("IDLiquidacion").Value) > 0 Then
            e.Row.RowStyle = Me.Grid.FormatStyles("FmtLiquidado")
        End If
    End Sub

    Private Sub AdvIDContador_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDContador.SetPredefinedFilter
        ' Limits counter lookups to counters whose Entidad is the name of the sales invoice header
        ' business type.
        e.Filter.Add(New StringFilterItem("Entidad", GetType(Business.Negocio.FacturaVentaCabecera).Name))
    End Sub

    Private Sub LiquidRepres_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting

        ' Each search control adds one condition. The invoice number and date each get a lower and
        ' an upper bound, which form a range.
        e.Filter.Add("IDCliente", FilterOperator.Equal, Me.FwiIdCliente.Text, FilterType.String)
        e.Filter.Add("NFactura", FilterOperator.GreaterThanOrEqual, Me.FwiFacturaDesde.Text, FilterType.String)
        e.Filter.Add("NFactura", FilterOperator.LessThanOrEqual, Me.FwiFacturaHasta.Text, FilterType.String)
        e.Filter.Add("IDContador", FilterOperator.Equal, Me.AdvIDContador.Text, FilterType.String)
        e.Filter.Add("FechaFactura", FilterOperator.GreaterThanOrEqual, Me.fwiFechaDesde.Value, FilterType.Date)
        e.Filter.Add("FechaFactura", FilterOperator.LessThanOrEqual, Me.fwiFechaHasta.Value, FilterType.Date)
        e.Filter.Add("IDArticulo", FilterOperator.Equal, Me.fwiArticulo.Text, FilterType.String)
        e.Filter.Add("IDRepresentante", FilterOperator.Equal, Me.fwiRepresentante.Text, FilterType.String)
        e.Filter.Add("Estado", FilterOperator.Equal, Me.fwiEstado.Value, FilterType.Number)
        ' Si se ha seleccionado Pendiente, comprobamos si se liquida por factura o por cobro.
        If Nz(Me.fwiLiquidado.Value, BusinessEnum.enumBoolean.All) <> BusinessEnum.enumBoolean.All Then
            If Me.mblnFacturado = True Then
                ' In per-invoice mode, No becomes "IDLiquidacion is null" (pending) and Yes
                ' becomes "IDLiquidacion is not null".
                e.Filter.Add(New IsNullFilterItem("IDLiquidacion", (Me.fwiLiquidado.Value = enumBoolean.No)))
            Else
                ' In per-collection mode, the selected enum value is compared directly with
                ' EstadoComision.
                e.Filter.Add(New NumberFilterItem("EstadoComision", Me.fwiLiquidado.Value))
            End If
        End If
    End Sub

    Private Sub LiquidRepres_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        Me.LoadInitFilterCriteria()
    End Sub

    Private Sub LiquidRepres_SetReportOptions(ByVal sender As Object, ByVal e As Engine.UI.ReportExportOptionsEventArgs) Handles MyBase.SetReportExportOptions
        ' Every report exported from this window asks the user for the export options.
        e.Options.PromptUser = True
    End Sub

End Class
