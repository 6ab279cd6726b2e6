' Drives a filter-and-grid screen over sales invoice statistics. On load it fetches the two
' currency descriptors, picks the invoice state list by whether accounting is enabled, hides the
' group-company filter in SAAS mode, adds grid actions to open the invoice or customer, and
' applies default filters. Before each query it validates the date range, switches both form and
' grid to the view for currency A or B, and builds the filter from the controls. After the query
' it sums grid columns into total fields, and report hooks copy the current filters and currency
' into report formulas.
Option Compare Text
Option Strict Off
Option Explicit On
Imports Cyrinex.Expertis.Engine.DM
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class EstFacVen
    Inherits Engine.UI.CIMnto

    ''' <summary>
    ''' Set in LoadMonedas and read only when filling the Moneda report formula, where the checked
    ''' currency option picks which descriptor's Texto is used.
    ''' </summary>
    Private mMonedaA As MonedaInfo
    Private mMonedaB As MonedaInfo

    Private Const FwEntidad As String = "FacturaVentaCabecera"

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' LoadEnums runs before LoadInitFilterCriteria so the group-company combo has its data source
    ''' before its value is set to All.
    ''' </summary>
    Private Sub EstFacVen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadMonedas()
        LoadParametros()
        LoadEnums()
        LoadGridActions()
        LoadInitFilterCriteria()
    End Sub

    Private Sub LoadMonedas()
        mMonedaA = ExpertisApp.ExecuteTask(Of System.DateTime, MonedaInfo)(AddressOf Moneda.MonedaA, Nothing)
        mMonedaB = ExpertisApp.ExecuteTask(Of System.DateTime, MonedaInfo)(AddressOf Moneda.MonedaB, Nothing)
    End Sub

    Private Sub LoadEnums()
        Me.cmbEmpresaGrupo.DataSource = New EnumData("enumboolean")
    End Sub

    Private Sub LoadParametros()
        Dim Param As Parametro
        Param = New Parametro

        ' With accounting, the state combo uses the enumfvcEstado list; without it, the list for
        ' invoices without accounting.
        If Param.Contabilidad Then
            Dim data As New EnumData("enumfvcEstado")
            fwiEstado.DataSource = data.EnumView
        Else
            fwiEstado.DataSource = EnumData.EnumView("enumEstadoFacturaSinConta")
        End If

        ' In SAAS mode the group-company controls are only hidden; the combo keeps its All
        ' default, so no EmpresaGrupo filter is added at query time.
        If Param.ExpertisSAAS Then
            Me.lblEmpresaGrupo.Visible = False
            Me.cmbEmpresaGrupo.Visible = False
        End If
    End Sub

    Private Sub LoadGridActions()
        Grid.Actions.Add("Ver Factura", AddressOf VerFactura, ExpertisApp.GetIcon("xFacturaVenta.ico", Nothing))
        Grid.Actions.Add("Ver Cliente", AddressOf VerCliente, ExpertisApp.GetIcon("xClientes.ico", Nothing))
    End Sub

    Private Sub LoadInitFilterCriteria()
        ' All for group company means the EmpresaGrupo filter is skipped. Checking currency A
        ' selects the A view on the next query.
        Me.cmbEmpresaGrupo.Value = enumBoolean.All
        Me.fwiMonedaA.Checked = True
    End Sub

    Private Sub VerCliente()
        ' Opens the customer form only when the current row has a non-empty IDCliente.
        If Length(Grid.GetValue("IDCliente")) > 0 Then
            Dim filter As New StringFilterItem("IDCliente", Grid.GetValue("IDCliente"))
            ExpertisApp.OpenForm("MCLIENTE", filter, Nothing, Nothing)
        End If
    End Sub

    Private Sub VerFactura()
        ' Opens the invoice form filtered by the current row's numeric IDFactura.
        Dim filter As New NumberFilterItem("IDFactura", Grid.Value("IDFactura"))

        ExpertisApp.OpenForm("MFACTV", filter, Nothing, Nothing)
    End Sub

    Private Sub EstFacVen_QueryExecuting(ByVal sender As System.Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        Try
            ' The range is checked only when both dates are set. A reversed range shows message
            ' 1074 and cancels the query before the view or filter is touched.
            If Not fwiFechaDesde.IsNullDate And Not fwiFechaHasta.IsNullDate Then
                If fwiFechaDesde.Value > fwiFechaHasta.Value Then
                    ExpertisApp.GenerateMessage("Mensaje 1074 - La Fecha Hasta no puede ser más pequeña que la Fecha Desde.", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    e.Cancel = True
                    Exit Sub
                End If
            End If

            ' Form and grid get the same view name, so the query and the grid columns come from
            ' the same currency variant.
            If fwiMonedaA.Checked Then
                Me.ViewName = "VFrmEstadisticaFacturaVentaA"
                Grid.ViewName = "VFrmEstadisticaFacturaVentaA"
            Else
                Me.ViewName = "VFrmEstadisticaFacturaVentaB"
                Grid.ViewName = "VFrmEstadisticaFacturaVentaB"
            End If

            ' Invoice number bounds are passed as string-typed comparisons on NFactura.
            e.Filter.Add("NFactura", FilterOperator.GreaterThanOrEqual, fwiFacturaDesde.Text, FilterType.String)

            e.Filter.Add("NFactura", FilterOperator.LessThanOrEqual, fwiFacturaHasta.Text, FilterType.String)
            e.Filter.Add("FechaFactura", FilterOperator.GreaterThanOrEqual, fwiFechaDesde.Value, FilterType.DateTime)
            e.Filter.Add("FechaFactura", FilterOperator.LessThanOrEqual, fwiFechaHasta.Value, FilterType.DateTime)
            e.Filter.Add("IdCliente", FilterOperator.Equal, fwiCliente.Text, FilterType.String)
            e.Filter.Add("IdZona", FilterOperator.Equal, fwiZona.Text, FilterType.String)
            e.Filter.Add("IdMercado", FilterOperator.Equal, fwiMercado.Text, FilterType.String)

            ' A state filter is added only when a specific state is chosen, not All.
            If Not fwiEstado.Value = enumEstadoFacturaSinConta.All Then
                e.Filter.Add("Estado", FilterOperator.Equal, fwiEstado.Value, FilterType.Numeric)
            End If

            e.Filter.Add("IdContador", FilterOperator.Equal, FwiIdContador.Text, FilterType.String)
            e.Filter.Add("IDCentroGestion", FilterOperator.Equal, Me.FwICentroGestion.Text, FilterType.String)
            e.Filter.Add("IdGrupoCliente", FilterOperator.Equal, FwiGrupoCliente.Text, FilterType.String)

            ' Like the state, group company is filtered only when a specific value is chosen.
            If Not (Me.cmbEmpresaGrupo.Value = enumBoolean.All) Then
                e.Filter.Add("EmpresaGrupo", FilterOperator.Equal, Me.cmbEmpresaGrupo.Value, FilterType.Numeric)
            End If
        Catch ex As Exception
            ' Any failure while building the filter cancels the query and shows the exception
            ' text.
            e.Cancel = True
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub EstFacVen_QueryExecuted(ByVal sender As System.Object, ByRef e As Engine.UI.QueryExecutedEventArgs) Handles Me.QueryExecuted
        With Grid
            ' Totals are grid column sums over the rows the query returned.
            fwiTotalLin.Value = .GetTotal(.Columns("ImpLineas"), Janus.Windows.GridEX.AggregateFunction.Sum)
            fwiTotalBImponibles.Value = .GetTotal(.Columns("BaseImponible"), Janus.Windows.GridEX.AggregateFunction.Sum)
            fwiTotalIVA.Value = .GetTotal(.Columns("ImpIva"), Janus.Windows.GridEX.AggregateFunction.Sum)
            ' Discounts combine two columns: an invoice discount sum of 10 plus a prompt-payment
            ' sum of 5 shows 15.
            fwiDtos.Value = .GetTotal(.Columns("ImpDtoFactura"), Janus.Windows.GridEX.AggregateFunction.Sum) + .GetTotal(.Columns("ImpDpp"), Janus.Windows.GridEX.AggregateFunction.Sum)
            fwiTotal.Value = .GetTotal(.Columns("ImpTotal"), Janus.Windows.GridEX.AggregateFunction.Sum)
        End With
    End Sub

    Private Sub EstFacVen_FilterCleared(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        ' Clearing the filter restores the load-time defaults: group company All and currency A.
        LoadInitFilterCriteria()
    End Sub

    Private Sub FwiIdContador_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles FwiIdContador.SetPredefinedFilter
        ' Limits the counter lookup to entries whose Entidad equals this form's EntityName.
        e.Filter.Add(New StringFilterItem("Entidad", EntityName))
    End Sub

    Private Sub EstFacVen_SetReportDesignObjects(ByVal sender As Object, ByVal e As Engine.UI.ReportDesignObjectsEventArgs) Handles Me.SetReportDesignObjects
        ' For reports other than ILIQR, each filter formula is set only when its control has text,
        ' and Moneda gets the selected currency's description. For ILIQR, only Moneda is set, as 0
        ' for currency A or 1 for B.
        If e.Alias <> "ILIQR" Then

            If fwiCliente.Text.Length > 0 Then e.Formulas("Cliente").Text = fwiCliente.Text
            If fwiZona.Text.Length > 0 Then e.Formulas("Zona").Text = fwiZona.Text
            If fwiEstado.Text.Length > 0 Then e.Formulas("Estado").Text = fwiEstado.Text
            If fwiMercado.Text.Length > 0 Then e.Formulas("Mercado").Text = fwiMercado.Text

            ' Dates are tested through the inner textbox length, then their Value is written with
            ' CStr.
            If fwiFechaDesde.TextBox.TextLength > 0 Then e.Formulas("F.Desde").Text = CStr(fwiFechaDesde.Value)
            If fwiFechaHasta.TextBox.TextLength > 0 Then e.Formulas("F.Hasta").Text = CStr(fwiFechaHasta.Value)

            If fwiFacturaDesde.Text.Length > 0 Then e.Formulas("FacturaDesde").Text = fwiFacturaDesde.Text
            If fwiFacturaHasta.Text.Length > 0 Then e.Formulas("FacturaHasta").Text = fwiFacturaHasta.Text

            If fwiMonedaA.Checked Then
                e.Formulas("Moneda").Text = mMonedaA.Texto
            Else
                e.Formulas("Moneda").Text = mMonedaB.Texto
            End If

            e.Formulas("EmpresaGrupo").Text = Me.cmbEmpresaGrupo.Text
        Else
            If fwiMonedaA.Checked Then
                e.Formulas("Moneda").Text = CStr(0)
            Else
                e.Formulas("Moneda").Text = CStr(1)
            End If
        End If
    End Sub

    Private Sub EstFacVen_SetReportOptions(ByVal sender As Object, ByVal e As Engine.UI.ReportExportOptionsEventArgs) Handles Me.SetReportExportOptions
        ' Report export always prompts the user for its options.
        e.Options.PromptUser = True
    End Sub
End Class
