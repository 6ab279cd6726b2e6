' Builds a two-tab forecast query over sales opportunities. One tab shows a row per salesperson
' and month, with a column per sales state plus a monthly target. The other shows a row per sales
' state, with a column per month of the chosen date range. On load the sales-state enum view and
' format styles are cached; each query run then rebuilds the DataTable mdtGrid and the grid
' columns for the selected tab before filling rows from engine views. The
' cbxFechaDesde/cbxFechaHasta range drives both column generation and data filters, and row
' formatting colours cells by state and sets a deviation icon. Option Compare Text makes the
' string comparisons here, such as tab keys and column names, case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE

Public Class CIEmpresaPrevisiones

#Region "Atributos"

    ''' <summary>
    ''' Values are indices into ImageList1 and are assigned to the Desviacion cell's ImageIndex:
    ''' image 0 when the target is met, image 1 when it is not.
    ''' </summary>
    Private Enum IconoDesviacion
        Positiva = 0
        Negativa = 1
    End Enum

    ''' <summary>
    ''' Keys of the TabConsulta tabs; column building, data loading and row formatting all branch on
    ''' the selected key.
    ''' </summary>
    Private Const cnTABPORVENDEDOR As String = "PorVendedor"
    Private Const cnTABPORESTADOVENTA As String = "PorEstadosVenta"

    ''' <summary>
    ''' Table bound to Grid1, replaced each time the columns are rebuilt; its column names must
    ''' match the grid column names so the binding lines up.
    ''' </summary>
    Private mdtGrid As DataTable
    ''' <summary>
    ''' Each row carries Value and Text; Value becomes a column name in the salesperson tab and the
    ''' Grupo key used in filters.
    ''' </summary>
    Private mdvEnumEstadosVenta As DataView
    ''' <summary>
    ''' Maps a state's Grupo to its IDEstadoVenta, whose value selects the "FMT" format style in
    ''' FormattingRow.
    ''' </summary>
    Private mdtEstadosVenta As DataTable

#End Region

#Region "Eventos Form"

    Private Sub CIEmpresaPrevisiones_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DesignMode Then
            ' Enums must load before LoadGrid, because the salesperson column builder iterates
            ' mdvEnumEstadosVenta.
            LoadEnums()
            LoadFormatosGrid()
            LoadGrid()
            Toolbar.Commands("Print").Visible = Janus.Windows.UI.InheritableBoolean.False
        End If
    End Sub

    Private Sub LoadEnums()
        mdvEnumEstadosVenta = EnumData.EnumView("enumCRMEstadosVenta")
    End Sub

    Private Sub LoadFormatosGrid()
        ' Registers the per-state format styles on Grid1 that FormattingRow later fetches by name.
        Cyrinex.Expertis.Application.ERP.CommonClasses.General.LoadFormatosEstadoVenta(Grid1)
        mdtEstadosVenta = New CRMEstadoVenta().Filter()
    End Sub

#End Region

#Region "Grid"

    ' Configuracion del grid
    Private Sub LoadGrid()
        ' General grid settings first, then the tab-specific columns, groups and totals.
        ConfigGrid()
        ADDGridColumns()
    End Sub

    Private Sub ConfigGrid()
        ' Asociamos las imagenes
        Grid1.ImageList = ImageList1

        'Propiedades generales del Grid
        Grid1.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Grid1.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Grid1.RowHeaders = Janus.Windows.GridEX.InheritableBoolean.False

        Grid1.AutomaticSort = False

        Grid1.RootTable.CellLayoutMode = Janus.Windows.GridEX.CellLayoutMode.UseColumns
    End Sub

    Private Sub ADDGridColumns()
        ' Unbinds and clears groups and sort keys first, since they point at columns the builders
        ' are about to replace.
        Grid1.DataSource = Nothing
        Grid1.RootTable.Groups.Clear()
        Grid1.RootTable.SortKeys.Clear()

        Select Case TabConsulta.SelectedTab.Key
            Case cnTABPORVENDEDOR
                ADDGridColumnsPorVendedor()
            Case cnTABPORESTADOVENTA
                ADDGridColumnsPorEstadoVenta()
        End Select
    End Sub

    Private Sub ADDGridColumnsPorVendedor()
        Dim drView As DataRowView
        Dim sEstado As String

        Grid1.Columns.Clear()
        mdtGrid = New DataTable()

        mdtGrid.Columns.Add("IDOperario", GetType(String))
        ' Hidden columns are still needed: DescOperario and Año feed the grouping, Año the sort
        ' key and IDOperario the row identity.
        Grid1.Columns.Add("IDOperario", Janus.Windows.GridEX.ColumnType.Text)
        Grid1.Columns("IDOperario").Visible = False

        mdtGrid.Columns.Add("DescOperario", GetType(String))
        Grid1.Columns.Add("DescOperario", Janus.Windows.GridEX.ColumnType.Text)
        Grid1.Columns("DescOperario").Visible = False

        mdtGrid.Columns.Add("Año", GetType(Integer))
        Grid1.Columns.Add("Año", Janus.Windows.GridEX.ColumnType.Text)
        Grid1.Columns("Año").Visible = False

        mdtGrid.Columns.Add("Mes", GetType(Integer))
        Grid1.Columns.Add("Mes", Janus.Windows.GridEX.ColumnType.Text)
        Grid1.Columns("Mes").Width = 166
        Grid1.Columns("Mes").Visible = False

        mdtGrid.Columns.Add("MesNombre", GetType(String))
        Grid1.Columns.Add("MesNombre", Janus.Windows.GridEX.ColumnType.Text)
        Grid1.Columns("MesNombre").Caption = ""
        Grid1.Columns("MesNombre").Width = 450

        ' Adds one numeric column per sales state, named by the enum Value (a Value of 2 gives
        ' column "2") and captioned with its Text.
        For Each drView In mdvEnumEstadosVenta
            sEstado = drView.Row("Value")
            mdtGrid.Columns.Add(sEstado, GetType(Double))
            Grid1.Columns.Add(sEstado, Janus.Windows.GridEX.ColumnType.Text)
            Grid1.Columns(sEstado).Caption = drView.Row("Text")
            Grid1.Columns(sEstado).HeaderAlignment = Janus.Windows.GridEX.TextAlignment.Center
            ' Sum aggregates give subtotals per salesperson group and year group, plus the grand
            ' total row.
            Grid1.Columns(sEstado).AggregateFunction = Janus.Windows.GridEX.AggregateFunction.Sum
        Next

        mdtGrid.Columns.Add("Objetivo", GetType(Double))
        Grid1.Columns.Add("Objetivo", Janus.Windows.GridEX.ColumnType.Text)
        Grid1.Columns("Objetivo").HeaderAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Grid1.Columns("Objetivo").TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Grid1.Columns("Objetivo").AggregateFunction = Janus.Windows.GridEX.AggregateFunction.Sum
        Grid1.Columns("Objetivo").CellStyle.BackColor = Color.LightSteelBlue

        ' Desviacion exists only in the grid, not in mdtGrid, so it stays unbound and its image is
        ' set per row in FormattingRow.
        Grid1.Columns.Add("Desviacion", Janus.Windows.GridEX.ColumnType.Image)
        Grid1.Columns("Desviacion").Caption = String.Empty
        Grid1.Columns("Desviacion").Width = 22

        ' Groups, sort keys and totals reference columns by name, so they are added after the
        ' columns exist.
        ADDGridAgrupacionesPorVendedor()
        ADDGridOrderPorVendedor()
        ADDGridTotalRow()
    End Sub

    Private Sub ADDGridAgrupacionesPorVendedor()
        ' Outer grouping by salesperson name, inner grouping by year.
        Dim GridEXGroupVendedor As New Janus.Windows.GridEX.GridEXGroup()

        GridEXGroupVendedor.Column = Grid1.Columns("DescOperario")
        GridEXGroupVendedor.GroupPrefix = String.Empty
        Grid1.RootTable.Groups.Add(GridEXGroupVendedor)

        Dim GridEXGroupTarifaCod As New Janus.Windows.GridEX.GridEXGroup()

        GridEXGroupTarifaCod.Column = Grid1.Columns("Año")
        GridEXGroupTarifaCod.GroupPrefix = String.Empty
        Grid1.RootTable.Groups.Add(GridEXGroupTarifaCod)
    End Sub

    Private Sub ADDGridOrderPorVendedor()
        ' Within each salesperson, the most recent year is listed first.
        Grid1.RootTable.SortKeys.Add("Año", Janus.Windows.GridEX.SortOrder.Descending)
    End Sub

    Private Sub ADDGridColumnsPorEstadoVenta()
        Dim iMesDesde As Integer
        Dim iMesHasta As Integer
        Dim iMes As Integer
        Dim iAñoDesde As Integer
        Dim iAñoHasta As Integer
        Dim iAño As Integer
        Dim sColumn As String

        Grid1.Columns.Clear()
        mdtGrid = New DataTable()

        mdtGrid.Columns.Add("Grupo", GetType(String))
        Grid1.Columns.Add("Grupo", Janus.Windows.GridEX.ColumnType.Text)
        Grid1.Columns("Grupo").Visible = False

        mdtGrid.Columns.Add("DescGrupo", GetType(String))
        Grid1.Columns.Add("DescGrupo", Janus.Windows.GridEX.ColumnType.Text)
        Grid1.Columns("DescGrupo").Width = 250
        Grid1.Columns("DescGrupo").Caption = "Grupo"

        ' Month columns are only generated when a start date is set; otherwise the layout is just
        ' Grupo, DescGrupo and Total.
        If Length(cbxFechaDesde.Value) > 0 Then

            iAñoDesde = Year(CDate(cbxFechaDesde.Value))
            iAñoHasta = Year(CDate(cbxFechaHasta.Value))
            iMesDesde = Month(CDate(cbxFechaDesde.Value))
            iMesHasta = Month(CDate(cbxFechaHasta.Value))


            ' Example: 15 Nov 2023 to 10 Feb 2024 gives months 11–12 for 2023 (via
            ' GetMesDesdeHasta) and 1–2 for 2024, so four columns. A single year keeps the start
            ' and end months unchanged.
            For iAño = iAñoDesde To iAñoHasta
                Dim iAuxMesDesde As Integer = iMesDesde
                Dim iAuxMesHasta As Integer = iMesHasta
                If iAñoDesde <> iAñoHasta Then
                    If iAño <> iAñoHasta Then
                        GetMesDesdeHasta(iAño, iAñoDesde, iAñoHasta, iAuxMesDesde, iAuxMesHasta)
                    Else
                        iAuxMesDesde = 1
                    End If
                End If

                For iMes = iAuxMesDesde To iAuxMesHasta
                    ' Names have the form year_month without zero padding, e.g. "2024_3".
                    ' CargarDatosPorEstadosVenta parses this name back, so both must change
                    ' together.
                    sColumn = iAño & "_" & iMes
                    mdtGrid.Columns.Add(sColumn, GetType(Double))
                    Grid1.Columns.Add(sColumn, Janus.Windows.GridEX.ColumnType.Text)
                    ' The caption is the month text plus the last two digits of the year, e.g.
                    ' 2024 gives "24".
                    Grid1.Columns(sColumn).Caption = CommonClasses.NumberToString.MesTexto(iMes) & " " & Strings.Right(iAño, 2)
                    Grid1.Columns(sColumn).HeaderAlignment = Janus.Windows.GridEX.TextAlignment.Center
                    Grid1.Columns(sColumn).TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
                    Grid1.Columns(sColumn).AggregateFunction = Janus.Windows.GridEX.AggregateFunction.Sum
                Next
            Next
        End If

        ' Total is added after every month column; CargarDatosPorEstadosVenta relies on it being
        ' visited last.
        mdtGrid.Columns.Add("Total", GetType(Double))
        Grid1.Columns.Add("Total", Janus.Windows.GridEX.ColumnType.Text)
        Grid1.Columns("Total").HeaderAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Grid1.Columns("Total").TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        Grid1.Columns("Total").AggregateFunction = Janus.Windows.GridEX.AggregateFunction.Sum
        Grid1.Columns("Total").CellStyle.BackColor = Color.LightSteelBlue

        ADDGridTotalRow()
    End Sub

    Private Sub ADDGridTotalRow()
        ' Shows the Sum aggregates both per group and in a grand total row.
        Grid1.GroupTotals = Janus.Windows.GridEX.GroupTotals.Always
        Grid1.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True
    End Sub

#End Region

#Region "Carga Datos"

    Private Sub TabConsulta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabConsulta.Click
        ' Re-runs the query on tab change, because both the column layout and the data depend on
        ' the selected tab.
        Execute()
    End Sub

    Private Sub CIEmpresaPrevisiones_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' Marks the standard query as cancelled; the grid is filled by the loaders below instead.
        e.Cancel = True
        ' Columns are rebuilt before validation, so an invalid date range still leaves an empty
        ' grid in the current tab's layout.
        ADDGridColumns()

        If Length(cbxFechaHasta.Value) > 0 AndAlso Length(cbxFechaDesde.Value) > 0 Then
            ' Equal dates are accepted and produce a single month.
            If CDate(cbxFechaDesde.Value) <= CDate(cbxFechaHasta.Value) Then
                Select Case TabConsulta.SelectedTab.Key
                    Case cnTABPORVENDEDOR
                        CargarDatosPorVendedor()
                    Case cnTABPORESTADOVENTA
                        CargarDatosPorEstadosVenta()
                End Select
            Else
                ExpertisApp.GenerateMessage("La Fecha Desde ha de ser menor o igual que la Fecha Hasta", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            ExpertisApp.GenerateMessage("La Fecha Desde y Hasta son datos obligatorios.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        ' Returns to browse state whether or not the data loaded.
        RecordsState = Engine.UI.RecordsState.Browse
    End Sub

    Private Sub CIEmpresaPrevisiones_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        ' Both dates are cleared, so the next query is rejected until they are entered again.
        cbxFechaDesde.TextBox.Clear()
        cbxFechaHasta.TextBox.Clear()
    End Sub

#Region "Carga por vendedor"

    Private Sub CargarDatosPorVendedor()
        Dim dtOperarios As DataTable
        Dim dtOportunidades As DataTable
        Dim dtObjetivos As DataTable
        Dim dfObjetivos As DataView
        Dim dfOportunidades As DataView
        Dim drOperario As DataRow
        Dim fltMeses As Filter
        Dim fltObjetivos As Filter
        Dim fltVendedor As New Filter
        Dim iAñoDesde As Integer
        Dim iAñoHasta As Integer
        Dim iMesDesde As Integer
        Dim iMesHasta As Integer
        Dim iAño As Integer
        Dim iMes As Integer
        Dim drNuevo As DataRow
        Dim drEstadoVenta As DataRowView
        Dim sEstado As String
        Dim dblImporte As Double
        Dim dblImporteTotal As Double
        Dim fltEstado As Filter
        Dim drRowObj As DataRowView
        Dim dblImporteObjetivo As Double
        Dim drRowOport As DataRowView

        ' LoadGrid rebuilds the columns again and replaces mdtGrid, so rows go into a fresh table.
        LoadGrid()

        mdtGrid.Rows.Clear()

        ' Optional salesperson filter; when it is empty, every salesperson returned by the view is
        ' listed.
        If Length(AdvIDOperario.Text) > 0 Then fltVendedor.Add(New StringFilterItem("IDOperario", AdvIDOperario.Text))

        ' This list drives the outer loop: each salesperson gets one row per month, even without
        ' opportunities.
        dtOperarios = New DataEngine().Filter("vCIEmpresaOportunidadesVendedores", fltVendedor, Nothing, Nothing, False, False)

        fltMeses = New Filter()
        ' The salesperson filter is nested into both queries; opportunities are then bounded by
        ' their state date and targets by their target date.
        fltMeses.Add(fltVendedor)
        fltMeses.Add("FechaEstadoVenta", FilterOperator.GreaterThanOrEqual, cbxFechaDesde.Value, FilterType.DateTime)
        fltMeses.Add("FechaEstadoVenta", FilterOperator.LessThanOrEqual, cbxFechaHasta.Value, FilterType.DateTime)
        dtOportunidades = New DataEngine().Filter("vCIEmpresaOportunidades", fltMeses, Nothing, Nothing, False, False)

        fltObjetivos = New Filter
        fltObjetivos.Add(fltVendedor)
        fltObjetivos.Add("Fecha", FilterOperator.GreaterThanOrEqual, cbxFechaDesde.Value, FilterType.DateTime)
        fltObjetivos.Add("Fecha", FilterOperator.LessThanOrEqual, cbxFechaHasta.Value, FilterType.DateTime)
        dtObjetivos = New DataEngine().Filter("vCIEmpresaOperarioObjetivoFecha", fltObjetivos, Nothing, Nothing, False, False)


        ' Both results are filtered in memory per cell below instead of issuing further queries.
        dfOportunidades = New DataView(dtOportunidades)
        dfObjetivos = New DataView(dtObjetivos)
        iAñoDesde = Year(CDate(cbxFechaDesde.Value))
        iAñoHasta = Year(CDate(cbxFechaHasta.Value))
        iMesDesde = Month(CDate(cbxFechaDesde.Value))
        iMesHasta = Month(CDate(cbxFechaHasta.Value))

        ' Produces salespeople × months rows; e.g. 3 salespeople over Nov–Feb gives 12 rows.
        For Each drOperario In dtOperarios.Rows
            For iAño = iAñoDesde To iAñoHasta
                Dim iAuxMesDesde As Integer = iMesDesde
                Dim iAuxMesHasta As Integer = iMesHasta
                If iAñoDesde <> iAñoHasta Then
                    If iAño <> iAñoHasta Then
                        GetMesDesdeHasta(iAño, iAñoDesde, iAñoHasta, iAuxMesDesde, iAuxMesHasta)
                    Else
                        iAuxMesDesde = 1
                    End If
                End If
                For iMes = iAuxMesDesde To iAuxMesHasta
                    drNuevo = mdtGrid.NewRow()

                    drNuevo("IDOperario") = drOperario("IDOperario")
                    drNuevo("DescOperario") = drOperario("DescOperario")
                    drNuevo("Año") = iAño
                    drNuevo("Mes") = iMes
                    drNuevo("MesNombre") = CommonClasses.NumberToString.MesTexto(iMes)

                    For Each drEstadoVenta In mdvEnumEstadosVenta
                        ' With no opportunities at all, every state column stays DBNull.
                        If Not dtOportunidades Is Nothing AndAlso dtOportunidades.Rows.Count > 0 Then
                            fltEstado = New Filter
                            fltEstado.Add(New StringFilterItem("IDOperario", drOperario("IDOperario")))
                            fltEstado.Add(New NumberFilterItem("Año", iAño))
                            fltEstado.Add(New NumberFilterItem("Mes", iMes))
                            ' Grupo is the state key, matched against the enum Value that also
                            ' names the column.
                            fltEstado.Add(New NumberFilterItem("Grupo", drEstadoVenta.Row("Value")))
                            dfOportunidades.RowFilter = fltEstado.Compose(New AdoFilterComposer)
                            sEstado = CStr(drEstadoVenta.Row("Value"))
                            dblImporte = 0
                            If dfOportunidades.Count > 0 Then
                                For Each drRowOport In dfOportunidades
                                    dblImporte += drRowOport("Importe")
                                Next
                            End If
                            ' Sums of zero or less are stored as DBNull, so the cell shows blank.
                            drNuevo(sEstado) = IIf(dblImporte > 0, dblImporte, DBNull.Value)
                        End If

                    Next

                    ' fltVendedor is reused here; both queries have already run, so clearing it
                    ' only affects the in-memory target filter.
                    fltVendedor.Clear()
                    fltVendedor.Add(New StringFilterItem("IDOperario", drOperario("IDOperario")))
                    fltVendedor.Add(New NumberFilterItem("Año", iAño))
                    fltVendedor.Add(New NumberFilterItem("Mes", iMes))

                    dfObjetivos.RowFilter = fltVendedor.Compose(New AdoFilterComposer)

                    ' The target is the sum of all target rows for this salesperson, year and
                    ' month, and is written only when positive.
                    If dfObjetivos.Count > 0 Then
                        dblImporteObjetivo = 0
                        For Each drRowObj In dfObjetivos
                            dblImporteObjetivo += drRowObj("ImporteObjetivo")
                        Next
                        If dblImporteObjetivo > 0 Then drNuevo("Objetivo") = dblImporteObjetivo
                    End If
                    mdtGrid.Rows.Add(drNuevo)
                Next
            Next
        Next

        ' Bound only after every row has been added.
        Grid1.DataSource = mdtGrid

        ' Set only on the first load; later loads keep the existing primary object.
        If CIPrimaryObject Is Nothing Then
            CIPrimaryObject = Grid1
        End If

        BindEditEvents(mdtGrid)
    End Sub

    ''' <summary>
    ''' Returns a year's month bounds through ByRef: the first year gives start month to 12, a
    ''' middle year 1 to 12, the last year 1 to the end month. It reads the date controls directly.
    ''' A year matching no branch leaves the caller's values unchanged.
    ''' </summary>
    Private Sub GetMesDesdeHasta(ByVal AñoActual As Integer, ByVal AñoDesde As Integer, ByVal AñoHasta As Integer, ByRef iMesDesde As Integer, ByRef iMesHasta As Integer)
        If AñoActual = AñoHasta Then
            iMesDesde = 1
            iMesHasta = Month(CDate(cbxFechaHasta.Value))
        Else
            If AñoActual = AñoDesde Then
                iMesDesde = Month(CDate(cbxFechaDesde.Value))
                iMesHasta = 12
            Else
                If AñoActual < AñoHasta Then
                    iMesDesde = 1
                    iMesHasta = 12
                End If
            End If
        End If

    End Sub

#End Region

#Region "Carga por estados de venta"

    Private Sub CargarDatosPorEstadosVenta()
        Dim fltOperario As New Filter()
        Dim dtOportunidades As DataTable
        Dim dfOportunidades As DataView
        Dim dblImporteGrupo As Double
        Dim drNuevo As DataRow
        Dim drEstadosVenta As DataRowView
        Dim dtcColumn As DataColumn
        Dim fltOportunidades As Filter
        Dim iLeft As Integer
        Dim iAño As Integer
        Dim iMes As Integer
        Dim dblImporte As Double
        Dim drRow As DataRowView

        ' Rebuilds the month columns for the current range and replaces mdtGrid.
        LoadGrid()

        mdtGrid.Rows.Clear()

        ' The salesperson filter applies only to this query; the in-memory filters below do not
        ' repeat it.
        If Length(AdvIDOperario.Text) > 0 Then fltOperario.Add(New StringFilterItem("IDOperario", AdvIDOperario.Text))

        fltOperario.Add("FechaEstadoVenta", FilterOperator.GreaterThanOrEqual, cbxFechaDesde.Value, FilterType.DateTime)
        fltOperario.Add("FechaEstadoVenta", FilterOperator.LessThanOrEqual, cbxFechaHasta.Value, FilterType.DateTime)

        dtOportunidades = New DataEngine().Filter("vCIEmpresaOportunidades", fltOperario, Nothing, Nothing, False, False)

        ' Without any opportunities no rows are created, so this tab shows an empty grid, unlike
        ' the salesperson tab.
        If Not dtOportunidades Is Nothing AndAlso dtOportunidades.Rows.Count > 0 Then
            dfOportunidades = New DataView(dtOportunidades)

            ' Recorremos los estados de venta
            For Each drEstadosVenta In mdvEnumEstadosVenta
                ' One row per sales state.
                drNuevo = mdtGrid.NewRow()
                drNuevo("Grupo") = drEstadosVenta.Row("Value")
                drNuevo("DescGrupo") = drEstadosVenta.Row("Text")

                dblImporteGrupo = 0
                For Each dtcColumn In mdtGrid.Columns
                    ' Only year_month columns are summed; Grupo, DescGrupo and Total are skipped
                    ' here.
                    If Not dtcColumn.ColumnName = "Grupo" And Not dtcColumn.ColumnName = "DescGrupo" And Not dtcColumn.ColumnName = "Total" Then
                        ' Splits the name at the underscore: "2024_3" gives position 5, year
                        ' "2024" and month "3".
                        iLeft = InStr(dtcColumn.ColumnName, "_", CompareMethod.Text)
                        iAño = Strings.Left(dtcColumn.ColumnName, iLeft - 1)
                        iMes = Strings.Right(dtcColumn.ColumnName, Len(dtcColumn.ColumnName) - iLeft)

                        fltOportunidades = New Filter()
                        fltOportunidades.Add(New NumberFilterItem("Año", iAño))
                        fltOportunidades.Add(New NumberFilterItem("Mes", iMes))
                        fltOportunidades.Add(New NumberFilterItem("Grupo", drEstadosVenta.Row("Value")))

                        dfOportunidades.RowFilter = fltOportunidades.Compose(New AdoFilterComposer())

                        ' Months with no matching opportunities stay DBNull and add nothing to the
                        ' row total.
                        If dfOportunidades.Count > 0 Then
                            dblImporte = 0
                            If dfOportunidades.Count > 0 Then
                                For Each drRow In dfOportunidades
                                    dblImporte += drRow("Importe")
                                Next
                            End If
                            drNuevo(dtcColumn.ColumnName) = IIf(dblImporte > 0, dblImporte, DBNull.Value)
                            ' Running sum over this state's months, read when the Total column is
                            ' reached.
                            dblImporteGrupo += dblImporte
                        End If
                    ElseIf dtcColumn.ColumnName = "Total" Then
                        ' This works because Total is the last column, so every month has already
                        ' been added to dblImporteGrupo.
                        drNuevo("Total") = dblImporteGrupo
                    End If
                Next
                mdtGrid.Rows.Add(drNuevo)
            Next
        End If

        Grid1.DataSource = mdtGrid

        If CIPrimaryObject Is Nothing Then
            CIPrimaryObject = Grid1
        End If

        BindEditEvents(mdtGrid)
    End Sub

#End Region

#End Region

#Region "Carga Settings"

    ' Configuramos el color de los estados de venta 
    Private Sub Grid_FormattinRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid1.FormattingRow
        Dim sColumn As String
        Dim drRows() As DataRow
        Dim dblAuxObjetivo As Double
        Dim dblAuxVenta As Double
        Dim drEstadoVenta As DataRowView
        Dim drRowEstado() As DataRow
        Dim sTab As String

        ' Formatting applies only to data rows, not to group headers or total rows.
        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
            If Grid1.Columns.Count > 0 Then

                sTab = TabConsulta.SelectedTab.Key
                Select Case sTab
                    Case cnTABPORVENDEDOR

                        For Each drEstadoVenta In mdvEnumEstadosVenta
                            sColumn = CStr(drEstadoVenta.Row("Value"))
                            ' Looks up the state's IDEstadoVenta to choose its "FMT" style; a
                            ' state with no match keeps the default style.
                            drRowEstado = mdtEstadosVenta.Select(New NumberFilterItem("Grupo", drEstadoVenta.Row("Value")).Compose(New AdoFilterComposer))
                            If drRowEstado.Length > 0 Then
                                e.Row.Cells(sColumn).FormatStyle = Grid1.FormatStyles("FMT" & drRowEstado(0)("IDEstadoVenta"))
                            End If
                        Next

                        ' Assigning 4 to a String stores "4", so the comparison below uses the
                        ' state column named "4".
                        sColumn = 4

                        ' An icon is set only when the target is positive. If the target exceeds
                        ' the amount in column "4", the row gets the Negativa image; an equal or
                        ' larger amount gives Positiva.
                        If Nz(e.Row.Cells("Objetivo").Value, Nothing) > 0 Then

                            ' Comprobamos a ver si ya han alcanzado el objetivo
                            If Nz(e.Row.Cells("Objetivo").Value, Nothing) > Nz(e.Row.Cells(sColumn).Value, Nothing) Then
                                e.Row.Cells("Desviacion").ImageIndex = IconoDesviacion.Negativa
                            Else
                                e.Row.Cells("Desviacion").ImageIndex = IconoDesviacion.Positiva
                            End If
                        End If
                    Case cnTABPORESTADOVENTA
                        ' In the sales-state tab only the description cell is coloured, using the
                        ' row's Grupo.
                        If Length(e.Row.Cells("Grupo").Value) > 0 Then
                            drRows = mdtEstadosVenta.Select(New NumberFilterItem("Grupo", e.Row.Cells("Grupo").Value).Compose(New AdoFilterComposer))
                            If drRows.Length > 0 Then
                                e.Row.Cells("DescGrupo").FormatStyle = Grid1.FormatStyles("FMT" & drRows(0)("IDEstadoVenta"))
                            End If
                        End If

                End Select
            End If
        End If
    End Sub

    Private Sub cbxFechaDesde_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxFechaDesde.ValueChanged
        If Length(cbxFechaDesde.Value) > 0 Then
            ' Proposes an end date three months later, e.g. 15 Jan gives 15 Apr; AddMonths clamps
            ' to month end, so 30 Nov gives the last day of February. Any earlier end date is
            ' overwritten.
            cbxFechaHasta.Value = CDate(cbxFechaDesde.Value).AddMonths(3)
        Else
            cbxFechaHasta.TextBox.Clear()
        End If
    End Sub

#End Region

#Region "AdvSearch"

    Private Sub AdvIDOperario_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDOperario.SetPredefinedFilter
        ' Restricts the salesperson lookup to operators flagged as Vendedor.
        e.Filter.Add(New BooleanFilterItem("Vendedor", True))
    End Sub

#End Region

End Class
