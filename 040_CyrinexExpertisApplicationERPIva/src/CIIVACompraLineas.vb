' Query form that lists purchase invoice VAT lines, adds up their VAT amounts and prints them as a
' report. Load reads the main currency's decimals and description, fills the combos and sets
' default filters. QueryExecuting turns the filter controls into query conditions, and
' QueryExecuted totals three amount columns from the loaded grid. The declaration year and number
' combos are rebuilt from one cached table on each Enter, so each list shows only values that
' match the other combo. Printing goes through SetReportExportOptions into ImprimirInforme, which
' builds its own filter with Filtro rather than reusing the grid's query.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Cursores
Imports Janus.Windows.GridEX
Imports System.Data.SqlClient


Public Class CIIVACompraLineas
    Inherits CIMnto


    ''' <summary>
    ''' Created in Load and used only there, to fetch the main currency through
    ''' ExpertisApp.ExecuteTask.
    ''' </summary>
    Public mfwnMoneda As Moneda
    ''' <summary>
    ''' Decimal places of the main currency, read in Load from NDecimalesImp. Grid_LoadingRow and
    ''' the report depend on it, so Load must run before any rows load; until then it stays 0.
    ''' </summary>
    Public mlngDecA As Long
    Public mstrDescMonedaA As String
    ''' <summary>
    ''' Declaration data fetched once on the first ActualizarListasDecl call and reused on every
    ''' later call, so the combo lists do not reflect declarations added while the form is open.
    ''' </summary>
    Private mrcsFactDecl As DataTable
    ''' <summary>
    ''' Bold row style built in Load and applied by Grid_FormattingRow to rows whose Estado is not
    ''' 0.
    ''' </summary>
    Private estiloContNegrita As GridEXFormatStyle
    ''' <summary>
    ''' Report alias handed to the Report constructor when the list-type report is printed.
    ''' </summary>
    Private cnDATABASEALIAS_COMPRA_LINEAS_TIPO_IVA As String = "IVACLT"

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()
    End Sub

    ''' <summary>
    ''' Sets the defaults for a new query: only posted (Contabilizado Si) and undeclared (Declarado
    ''' No) lines, all expense types, totals at zero.
    ''' </summary>
    Private Sub CIIVACompraLineas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            estiloContNegrita = New GridEXFormatStyle
            estiloContNegrita.FontBold = TriState.True
            CargarListas()
            fwiGasto.DataSource = EnumData.EnumView("enumTipoGasto")
            fwiContabilizado.Value = BusinessEnum.enumBoolean.Si
            fwiDeclarado.Value = BusinessEnum.enumBoolean.No
            fwiGasto.Value = BusinessEnum.enumTipoGasto.Todo
            fwiGasto.Text = "Todo"
            fwiTotalIVAISP.Value = 0
            fwiTotalIVA.Value = 0
            fwiTotalIVAIntrastat.Value = 0
            mfwnMoneda = New Moneda
            Dim mrcsMoneda As DataTable
            ' The first row of the returned table gives both the decimals and the description; if
            ' the table is empty, Rows(0) throws, the Catch shows the message and mlngDecA stays
            ' 0.
            mrcsMoneda = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf mfwnMoneda.ObtenerMonedaA, New Object)
            mlngDecA = mrcsMoneda.Rows(0).Item("NDecimalesImp")
            mstrDescMonedaA = mrcsMoneda.Rows(0).Item("DescMoneda")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Cancelling e stops the query, so each validation failure below sets e.Cancel, focuses or
    ''' warns, and leaves before any condition is added.
    ''' </summary>
    Private Sub CIIVACompraLineas_QueryExecuting(ByVal sender As Object, _
                                                    ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        Try


            If fwiNDecl.NotInList Then
                e.Cancel = True
                fwiNDecl.Focus()
                ExpertisApp.GenerateMessage("Sólo se permiten datos de la lista", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            If fwiAñoDecl.NotInList Then
                e.Cancel = True
                fwiAñoDecl.Focus()
                ExpertisApp.GenerateMessage("Sólo se permiten datos de la lista", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' fwiFechaMayor is the lower bound and fwiFechaMenor the upper bound (see the
            ' FechaFactura conditions below), so the check only runs when both dates are set and
            ' rejects a lower bound after the upper one.
            If Not fwiFechaMayor.IsNullDate And Not fwiFechaMenor.IsNullDate Then
                If fwiFechaMayor.Value > fwiFechaMenor.Value Then
                    ExpertisApp.GenerateMessage("La Fecha Hasta no puede ser más pequeña que la Fecha Desde.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                    Exit Sub
                End If
            End If

            e.Filter.Add("NFactura", FilterOperator.GreaterThanOrEqual, Me.fwiFactDesde.Text, FilterType.String)
            e.Filter.Add("NFactura", FilterOperator.LessThanOrEqual, Me.fwiFactHasta.Text, FilterType.String)
            e.Filter.Add("IDProveedor", FilterOperator.Equal, Me.fwiIdProveedor.Text, FilterType.String)
            If Not fwiFechaMayor.IsNullDate Then
                e.Filter.Add("FechaFactura", FilterOperator.GreaterThanOrEqual, Me.fwiFechaMayor.Value, FilterType.DateTime)
            End If
            If Not fwiFechaMenor.IsNullDate Then
                e.Filter.Add("FechaFactura", FilterOperator.LessThanOrEqual, Me.fwiFechaMenor.Value, FilterType.DateTime)
            End If
            e.Filter.Add("AñoDeclaracionIVA", FilterOperator.Equal, Me.fwiAñoDecl.Value, FilterType.Numeric)
            e.Filter.Add("NDeclaracionIVA", FilterOperator.Equal, Me.fwiNDecl.Value, FilterType.Numeric)
            e.Filter.Add("IdTipoIVA", FilterOperator.Equal, Me.fwiIdTipoIva.Value, FilterType.String)
            e.Filter.Add("IdContador", FilterOperator.Equal, Me.fwiContador.Value, FilterType.String)
            e.Filter.Add("IdEjercicio", FilterOperator.Equal, Me.fwiEjerCont.Value, FilterType.String)
            Select Case CInt(fwiGasto.Value)
                Case BusinessEnum.enumTipoGasto.Compra
                    e.Filter.Add("Compra", FilterOperator.Equal, True, FilterType.Boolean)
                    e.Filter.Add("Venta", FilterOperator.Equal, False, FilterType.Boolean)
                    e.Filter.Add("Gasto", FilterOperator.Equal, False, FilterType.Boolean)
                    e.Filter.Add("Inversion", FilterOperator.Equal, False, FilterType.Boolean)
                Case BusinessEnum.enumTipoGasto.Gasto
                    e.Filter.Add("Compra", FilterOperator.Equal, False, FilterType.Boolean)
                    e.Filter.Add("Venta", FilterOperator.Equal, False, FilterType.Boolean)
                    e.Filter.Add("Gasto", FilterOperator.Equal, True, FilterType.Boolean)
                    e.Filter.Add("Inversion", FilterOperator.Equal, False, FilterType.Boolean)
                Case BusinessEnum.enumTipoGasto.Inversión
                    e.Filter.Add("Compra", FilterOperator.Equal, False, FilterType.Boolean)
                    e.Filter.Add("Venta", FilterOperator.Equal, False, FilterType.Boolean)
                    e.Filter.Add("Gasto", FilterOperator.Equal, False, FilterType.Boolean)
                    e.Filter.Add("Inversion", FilterOperator.Equal, True, FilterType.Boolean)
            End Select

            ' Si keeps only Estado 1, No keeps only Estado 0, and any other value, such as NC
            ' after FilterCleared, adds no Estado condition.
            If fwiContabilizado.Value = BusinessEnum.enumBoolean.No Then
                e.Filter.Add(New NumberFilterItem("Estado", FilterOperator.Equal, 0))
            ElseIf fwiContabilizado.Value = BusinessEnum.enumBoolean.Si Then
                e.Filter.Add(New NumberFilterItem("Estado", FilterOperator.Equal, 1))
            End If
            ' Declarado No keeps lines with no declaration number and Si keeps lines that have
            ' one. Other values add nothing.
            If fwiDeclarado.Value = BusinessEnum.enumBoolean.No Then
                e.Filter.Add(New IsNullFilterItem("NDeclaracionIVA", True))
            ElseIf fwiDeclarado.Value = BusinessEnum.enumBoolean.Si Then
                e.Filter.Add(New IsNullFilterItem("NDeclaracionIVA", False))
            End If

        Catch ex As Exception
            e.Cancel = True
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Runs after each query and sums the three amount columns over the rows now in the grid into
    ''' the total boxes.
    ''' </summary>
    Private Sub CIIVACompraLineas_QueryExecuted(ByVal sender As Object, _
                                                    ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles MyBase.QueryExecuted
        fwiTotalIVA.Text = Grid.GetTotal(Grid.Columns("ImpIvaA"), AggregateFunction.Sum)
        fwiTotalIVAISP.Text = Grid.GetTotal(Grid.Columns("ImpISPA"), AggregateFunction.Sum)
        fwiTotalIVAIntrastat.Text = Grid.GetTotal(Grid.Columns("ImpIntrastatA"), AggregateFunction.Sum)
    End Sub
    ''' <summary>
    ''' Clearing sets Declarado and Contabilizado to NC, which adds no condition, unlike the Si/No
    ''' defaults set in Load.
    ''' </summary>
    Private Sub CIIVACompraLineas_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        fwiGasto.Value = BusinessEnum.enumTipoGasto.Todo
        fwiGasto.Text = "Todo"
        fwiDeclarado.Value = BusinessEnum.enumBoolean.NC
        fwiContabilizado.Value = BusinessEnum.enumBoolean.NC
    End Sub

    ''' <summary>
    ''' Fills the combos from enum views and counter data. Passing -1, -1 fills both declaration
    ''' lists without restriction.
    ''' </summary>
    Private Sub CargarListas()
        Try
            'fw combo
            fwiContabilizado.DataSource = Expertis.Engine.UI.EnumData.EnumView("enumBoolean")
            fwiDeclarado.DataSource = Expertis.Engine.UI.EnumData.EnumView("enumBoolean")
            Dim rcsConta As DataTable
            Dim oCont As New EntidadContador
            ' Only counters whose Entidad is FacturaCompraCabecera are offered.
            rcsConta = New EntidadContador().Filter(New StringFilterItem("Entidad", "FacturaCompraCabecera"), Nothing, Nothing)
            fwiContador.DataSource = rcsConta
            ActualizarListasDecl(-1, -1)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#Region "RELLENAR COMBO DEL Nº DE LA DECLARACIÓN DE I.V.A."

    ''' <summary>
    ''' Rebuilds both declaration combos. A value of -1 means no restriction, and any other value
    ''' limits the opposite list. Example: with cached rows (year A, number 1), (year A, number 2)
    ''' and (year B, number 1), calling with year A and -1 gives numbers 1 and 2 and years A and B.
    ''' </summary>
    Private Sub ActualizarListasDecl(ByVal añoDeclaracion As Integer, ByVal nDeclaracion As Integer)
        Try
            If mrcsFactDecl Is Nothing Then
                Dim [of] As New FacturaVentaCabecera
                mrcsFactDecl = [of].ObtenerDatosIVAVenta
            End If
            Dim dtblNDecl, dtblAñoDecl As DataTable
            Dim rowAño, rowNDecl As DataRow
            dtblNDecl = New DataTable
            dtblNDecl.Columns.Add("Número", GetType(Integer))
            ' The primary key is what lets Rows.Contains below find duplicates, so each number and
            ' each year is listed once.
            dtblNDecl.PrimaryKey = New DataColumn() {dtblNDecl.Columns(0)}
            dtblAñoDecl = New DataTable
            dtblAñoDecl.Columns.Add("Año", GetType(Integer))
            dtblAñoDecl.PrimaryKey = New DataColumn() {dtblAñoDecl.Columns(0)}
            Dim rowAux As DataRow
            For Each rowAux In mrcsFactDecl.Rows
                If rowAux("NDeclaracionIVA") IsNot System.DBNull.Value AndAlso Not dtblNDecl.Rows.Contains(rowAux("NDeclaracionIVA")) Then
                    ' VB's Or evaluates both sides even when añoDeclaracion is -1, so the inner
                    ' AndAlso is what keeps a DBNull year out of the comparison.
                    If añoDeclaracion = -1 Or (rowAux("AñoDeclaracionIVA") IsNot System.DBNull.Value AndAlso (añoDeclaracion = rowAux("AñoDeclaracionIVA"))) Then
                        rowNDecl = dtblNDecl.NewRow
                        rowNDecl.Item(0) = rowAux("NDeclaracionIVA")
                        dtblNDecl.Rows.Add(rowNDecl)
                    End If
                End If
                If rowAux("AñoDeclaracionIVA") IsNot System.DBNull.Value AndAlso Not dtblAñoDecl.Rows.Contains(rowAux("AñoDeclaracionIVA")) Then
                    ' Same pattern for the year list, filtered by the chosen declaration number.
                    If nDeclaracion = -1 Or (Not rowAux("NDeclaracionIVA") Is System.DBNull.Value AndAlso (nDeclaracion = rowAux("NDeclaracionIVA"))) Then
                        rowAño = dtblAñoDecl.NewRow
                        rowAño.Item(0) = rowAux("AñoDeclaracionIVA")
                        dtblAñoDecl.Rows.Add(rowAño)
                    End If
                End If
            Next

            'Asignacion de cada columna a cada combo
            dtblNDecl.DefaultView.Sort = "Número"
            Me.fwiNDecl.DataSource = dtblNDecl.DefaultView
            ' RetrieveStructure rebuilds the dropdown columns from the new data source.
            Me.fwiNDecl.DropDownList.RetrieveStructure()

            'Asignacion de cada columna a cada combo
            dtblAñoDecl.DefaultView.Sort = "Año"
            Me.fwiAñoDecl.DataSource = dtblAñoDecl.DefaultView
            Me.fwiAñoDecl.DropDownList.RetrieveStructure()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

    Private Function AccionImprimir() As Long

    End Function

    ''' <summary>
    ''' The Ivas button column opens frmIvas as a modal dialog filtered on the current row's
    ''' IDFactura, then disposes it once the dialog closes.
    ''' </summary>
    Private Sub Grid_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.ColumnButtonClick
        If e.Column.Key = "Ivas" Then
            Dim frmIvas As New frmIvas(True)
            frmIvas.FilterCriteria = New NumberFilterItem("IDFactura", FilterOperator.Equal, Grid.GetValue("IDFactura"))
            frmIvas.ShowDialog()
            frmIvas.Dispose()
            frmIvas = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Estado 0 shows image 0. Any other value shows image 1 and draws the row with the bold style
    ''' built in Load.
    ''' </summary>
    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        If e.Row.Cells("Estado").Value = 0 Then
            e.Row.Cells("Estado").ImageIndex = 0
        Else
            e.Row.Cells("Estado").ImageIndex = 1
            e.Row.RowStyle = estiloContNegrita
        End If
    End Sub

    ''' <summary>
    ''' Passes ImpIVAA and TotalA through xRound with the currency decimals as each row loads,
    ''' before QueryExecuted totals the grid.
    ''' </summary>
    Private Sub Grid_LoadingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.LoadingRow
        e.Row.Cells("ImpIVAA").Value = xRound(CDbl(e.Row.Cells("ImpIVAA").Value), mlngDecA)
        e.Row.Cells("TotalA").Value = xRound(CDbl(e.Row.Cells("TotalA").Value), mlngDecA)
    End Sub

    ''' <summary>
    ''' Entering the number combo limits its list to numbers declared in the year chosen in the year
    ''' combo, or shows all numbers when no numeric year is chosen.
    ''' </summary>
    Private Sub fwiNDecl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiNDecl.Enter
        Try
            If IsNumeric(fwiAñoDecl.Value) Then
                ActualizarListasDecl(CInt(fwiAñoDecl.Value), -1)
            Else
                ActualizarListasDecl(-1, -1)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by both declaration combos, with sender late-bound. Only a non-empty entry that is
    ''' not in the list is rejected, so an empty combo passes and adds no report filter.
    ''' </summary>
    Private Sub fwiAñoDecl_fwiNDecl_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles fwiAñoDecl.Validating, fwiNDecl.Validating
        If Length(sender.Value) > 0 AndAlso sender.NotInList Then
            e.Cancel = True
            ExpertisApp.GenerateMessage("Sólo se permiten datos de la lista.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            sender.focus()
        End If

    End Sub

    ''' <summary>
    ''' Mirror of fwiNDecl_Enter: the year list is limited to years that contain the chosen
    ''' declaration number.
    ''' </summary>
    Private Sub fwiAñoDecl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiAñoDecl.Enter
        Try
            If IsNumeric(fwiNDecl.Value) Then
                ActualizarListasDecl(-1, CInt(fwiNDecl.Value))
            Else
                ActualizarListasDecl(-1, -1)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The inner Try/Finally disposes frmInf however the dialog ends, and the outer Catch shows any
    ''' error. Only the Lista report type builds a Report here.
    ''' </summary>
    Private Sub ImprimirInforme()
        Try
            Dim frmInf As New frmInforme
            Try
            frmInf.Lineas = True
            frmInf.Intracom = False
            frmInf.FormOrigen = frmInforme.FormularioOrigen.IVACompraLineas
            Dim m_result As DialogResult
            m_result = frmInf.ShowDialog()
            If m_result = DialogResult.OK Then
                Dim Informe As Report
                If frmInf.TipoInfIVA = frmInforme.TipoInformeIVA.Lista Then
                    Informe = New Report(cnDATABASEALIAS_COMPRA_LINEAS_TIPO_IVA)
                    Informe.Formulas("NDecimales").Text = mlngDecA
                    Informe.Formulas("DescMoneda").Text = mstrDescMonedaA
                    ' A date formula is set only when its control holds a value, so an open range
                    ' leaves that formula at the report's own value.
                    If Length(Me.fwiFechaMayor.Value) > 0 Then Informe.Formulas("FechaDesde").Text = Me.fwiFechaMayor.Value
                    If Length(Me.fwiFechaMenor.Value) > 0 Then Informe.Formulas("FechaHasta").Text = Me.fwiFechaMenor.Value

                    Informe.Formulas("Titulo").Text = UCase(frmInf.CaptionInforme)
                    Informe.Formulas("Resumen").Text = frmInf.Resumen

                ElseIf frmInf.TipoInfIVA = frmInforme.TipoInformeIVA.Libros Then


                    'no lo vamos a utilizar el libro de facturas por iva de compra.


                End If


                ' The report filter comes from Filtro, not from the grid's query, plus an optional
                ' VAT type chosen in the dialog. It is then added to the report as one group.
                Dim Filtro As Filter
                Filtro = Me.Filtro
                If frmInf.TipoIVA <> String.Empty Then Filtro.Add("IdTipoIVA", FilterOperator.Equal, frmInf.TipoIVA, FilterType.String)
                Informe.Filter.Add(Filtro)
                ExpertisApp.OpenReport(Informe)
            End If
            Finally
                frmInf.Dispose()
            End Try
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the report filter as one And group from the same controls QueryExecuting reads. Text
    ''' and value conditions are added only when their control is non-empty, while expense type,
    ''' posted state and declaration state follow the same rules as in QueryExecuting.
    ''' </summary>
    Private Function Filtro() As Filter
        Try
            Dim m_filtro As New Filter(FilterUnionOperator.And)
            If Me.fwiFactDesde.TextLength > 0 Then m_filtro.Add(New StringFilterItem("NFactura", FilterOperator.GreaterThanOrEqual, Me.fwiFactDesde.Text))
            If Me.fwiFactHasta.TextLength > 0 Then m_filtro.Add(New StringFilterItem("NFactura", FilterOperator.LessThanOrEqual, Me.fwiFactHasta.Text))
            If Me.fwiIdProveedor.TextLength > 0 Then m_filtro.Add(New StringFilterItem("IDProveedor", FilterOperator.Equal, Me.fwiIdProveedor.Text))
            If Length(Me.fwiFechaMayor.Value) > 0 Then m_filtro.Add(New DateFilterItem("FechaFactura", FilterOperator.GreaterThanOrEqual, Me.fwiFechaMayor.Value))
            If Length(Me.fwiFechaMenor.Value) > 0 Then m_filtro.Add(New DateFilterItem("FechaFactura", FilterOperator.LessThanOrEqual, Me.fwiFechaMenor.Value))
            If Length(Me.fwiAñoDecl.Value) > 0 Then m_filtro.Add(New NumberFilterItem("AñoDeclaracionIVA", FilterOperator.Equal, Me.fwiAñoDecl.Value))
            If Length(Me.fwiNDecl.Value) > 0 Then m_filtro.Add(New NumberFilterItem("NDeclaracionIVA", FilterOperator.Equal, Me.fwiNDecl.Value))
            If Length(Me.fwiIdTipoIva.Value) > 0 Then m_filtro.Add(New StringFilterItem("IdTipoIVA", FilterOperator.Equal, Me.fwiIdTipoIva.Value))
            If Me.fwiContador.TextLength > 0 Then m_filtro.Add(New StringFilterItem("IdContador", FilterOperator.Equal, Me.fwiContador.Value))
            If Me.fwiEjerCont.TextLength > 0 Then m_filtro.Add(New StringFilterItem("IdEjercicio", FilterOperator.Equal, Me.fwiEjerCont.Value))
            Select Case fwiGasto.Value
                Case BusinessEnum.enumTipoGasto.Compra
                    m_filtro.Add(New BooleanFilterItem("Compra", FilterOperator.Equal, True))
                    m_filtro.Add(New BooleanFilterItem("Venta", FilterOperator.Equal, False))
                    m_filtro.Add(New BooleanFilterItem("Gasto", FilterOperator.Equal, False))
                    m_filtro.Add(New BooleanFilterItem("Inversion", FilterOperator.Equal, False))

                Case BusinessEnum.enumTipoGasto.Gasto
                    m_filtro.Add(New BooleanFilterItem("Compra", FilterOperator.Equal, False))
                    m_filtro.Add(New BooleanFilterItem("Venta", FilterOperator.Equal, False))
                    m_filtro.Add(New BooleanFilterItem("Gasto", FilterOperator.Equal, True))
                    m_filtro.Add(New BooleanFilterItem("Inversion", FilterOperator.Equal, False))

                Case BusinessEnum.enumTipoGasto.Inversión
                    m_filtro.Add(New BooleanFilterItem("Compra", FilterOperator.Equal, False))
                    m_filtro.Add(New BooleanFilterItem("Venta", FilterOperator.Equal, False))
                    m_filtro.Add(New BooleanFilterItem("Gasto", FilterOperator.Equal, False))
                    m_filtro.Add(New BooleanFilterItem("Inversion", FilterOperator.Equal, True))

            End Select

            If fwiContabilizado.Value = BusinessEnum.enumBoolean.No Then
                m_filtro.Add(New NumberFilterItem("Estado", FilterOperator.Equal, 0))
            ElseIf fwiContabilizado.Value = BusinessEnum.enumBoolean.Si Then
                m_filtro.Add(New NumberFilterItem("Estado", FilterOperator.Equal, 1))
            End If
            If fwiDeclarado.Value = BusinessEnum.enumBoolean.No Then
                m_filtro.Add(New IsNullFilterItem("NDeclaracionIVA", True))
            ElseIf fwiDeclarado.Value = BusinessEnum.enumBoolean.Si Then
                m_filtro.Add(New IsNullFilterItem("NDeclaracionIVA", False))
            End If
            Return m_filtro
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Cancels the engine's default export and prints through ImprimirInforme instead.
    ''' </summary>
    Private Sub CIIVACompraLineas_SetReportExportOptions(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportExportOptionsEventArgs) Handles MyBase.SetReportExportOptions
        e.Cancel = True
        Call ImprimirInforme()
    End Sub


End Class
