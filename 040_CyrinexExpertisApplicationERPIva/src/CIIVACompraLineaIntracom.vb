' Lists and totals intra-community purchase invoice lines for VAT on top of the CIMnto query form,
' and string comparisons in this file ignore case because of Option Compare Text. Load binds the
' selection lists, sets the default filters and reads the decimal count and description of
' currency A. Before each query the base form raises QueryExecuting, which checks the selection
' and adds filter items to the event; after it, QueryExecuted sums the grid rows into the three
' total boxes. The declaration number and year lists come from one cached table and are rebuilt on
' entering either list, so each list only offers values that go with the other. Printing asks for
' options in a dialog and sends Filtro's conditions, plus the dialog's VAT type, to the "IVACTI"
' report.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum

''' <summary>
''' Hooks the base form's Load, QueryExecuting, QueryExecuted and FilterCleared events, and handles
''' events of the form's Grid for row formatting, rounding and the VAT detail button.
''' </summary>
Public Class CIIVACompraLineaIntracom
    Inherits CIMnto
    Public mfwnMoneda As Cyrinex.Expertis.Business.General.Moneda
    ''' <summary>
    ''' Decimal places of currency A, read from NDecimalesImp in Load. Every rounding in the form
    ''' and the report's NDecimales formula use it, so it stays 0 if Load fails before reading it.
    ''' </summary>
    Public mlngDecA As Long
    Public mstrDescMonedaA As String
    ''' <summary>
    ''' Year and number rows of the declarations, fetched on the first call to ActualizarListasDecl
    ''' and never reloaded while the form is open; every later rebuild of the two lists filters this
    ''' same table.
    ''' </summary>
    Private mrcsFactDecl As DataTable
    ''' <summary>
    ''' Bold row style, created in Load, that Grid_FormattingRow applies to rows whose Estado is not
    ''' 0.
    ''' </summary>
    Private estiloContNegrita As Janus.Windows.GridEX.GridEXFormatStyle

    Private Sub CIIVACompraLineaIntracom_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim rclsMoneda As DataTable
            Dim UiCommandIOSVenta As Janus.Windows.UI.CommandBars.UICommand

            ' Crear estilo con atributo negrita
            estiloContNegrita = New Janus.Windows.GridEX.GridEXFormatStyle
            estiloContNegrita.FontBold = Janus.Windows.GridEX.TriState.True

            ' Añadimos los botones de la toolbar
            UiCommandIOSVenta = New Janus.Windows.UI.CommandBars.UICommand("Informe", "Listado IVA Compra Gasto Inversión Intracomunitario")
            ' The report command goes under the existing "Print" command. It is created at run
            ' time, so its Click handler is wired by hand here.
            UiCommandManager1.Commands("Print").Commands.Add(UiCommandIOSVenta)
            AddHandler UiCommandIOSVenta.Click, AddressOf ImprimirInforme

            ' Cargar combo de Declaraciones I.V.A.
            CargarListas()

            ' Incializar controles
            fwiContabilizado.Value = enumBoolean.Si
            fwiDeclarado.Value = enumBoolean.No
            fwiGasto.Value = enumTipoGasto.Todo
            fwiGasto.Text = "Todo"

            fwiTotalBImp.Value = 0
            fwiTotalIVA.Value = 0
            fwiTotal.Value = 0

            ' Obtener datos de la moneda A
            mfwnMoneda = New Cyrinex.Expertis.Business.General.Moneda
            ' Only the first row of the returned table is read. An empty table throws, the message
            ' is shown and mlngDecA and mstrDescMonedaA keep their initial values.
            rclsMoneda = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Cyrinex.Expertis.Business.General.Moneda.ObtenerMonedaA, New Object())
            mlngDecA = CLng(rclsMoneda.Rows(0).Item("NDecimalesImp"))
            mstrDescMonedaA = CStr(rclsMoneda.Rows(0).Item("DescMoneda"))

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The checks run in order and the first failure cancels the query through e.Cancel. The filter
    ''' items below take the control values as they stand, while Filtro adds the text conditions
    ''' only for boxes that are not empty.
    ''' </summary>
    Private Sub CIIVACompraLineaIntracom_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        Try
            ' La fórmula solo admite datos que esten en las listas
            If fwiNDecl.NotInList Then
                e.Cancel = True
                fwiNDecl.Focus()
                ExpertisApp.GenerateMessage("Sólo se permiten datos de la lista", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ElseIf fwiAñoDecl.NotInList Then
                e.Cancel = True
                fwiAñoDecl.Focus()
                ExpertisApp.GenerateMessage("Sólo se permiten datos de la lista", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            ElseIf Not fwiFechaMayor.IsNullDate And Not fwiFechaMenor.IsNullDate AndAlso fwiFechaMayor.Value > fwiFechaMenor.Value Then
                ExpertisApp.GenerateMessage("La Fecha Hasta no puede ser más pequeña que la Fecha Desde.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Cancel = True

            Else
                e.Filter.Add("NFactura", FilterOperator.GreaterThanOrEqual, fwiFactDesde.Text, FilterType.String)
                e.Filter.Add("NFactura", FilterOperator.LessThanOrEqual, fwiFactHasta.Text, FilterType.String)
                e.Filter.Add("IDProveedor", FilterOperator.Equal, fwiIdProveedor.Text, FilterType.String)

                e.Filter.Add("FechaFactura", FilterOperator.GreaterThanOrEqual, fwiFechaMayor.Value, FilterType.DateTime)
                e.Filter.Add("FechaFactura", FilterOperator.LessThanOrEqual, fwiFechaMenor.Value, FilterType.DateTime)

                e.Filter.Add("AñoDeclaracionIVA", FilterOperator.Equal, fwiAñoDecl.Value, FilterType.Numeric)
                e.Filter.Add("NDeclaracionIVA", FilterOperator.Equal, fwiNDecl.Value, FilterType.Numeric)

                e.Filter.Add("IdTipoIVA", FilterOperator.Equal, fwiIdTipoIva.Value, FilterType.String)
                e.Filter.Add("IdContador", FilterOperator.Equal, fwiContador.Value, FilterType.String)
                e.Filter.Add("IdEjercicio", FilterOperator.Equal, fwiEjerCont.Value, FilterType.String)

                Select Case CInt(fwiGasto.Value)
                    Case enumTipoGasto.Gasto
                        e.Filter.Add("Compra", FilterOperator.Equal, True, FilterType.Boolean)
                        e.Filter.Add("Venta", FilterOperator.Equal, False, FilterType.Boolean)
                        e.Filter.Add("Gasto", FilterOperator.Equal, False, FilterType.Boolean)
                        e.Filter.Add("Inversion", FilterOperator.Equal, False, FilterType.Boolean)

                    Case enumTipoGasto.Compra
                        e.Filter.Add("Compra", FilterOperator.Equal, False, FilterType.Boolean)
                        e.Filter.Add("Venta", FilterOperator.Equal, False, FilterType.Boolean)
                        e.Filter.Add("Gasto", FilterOperator.Equal, True, FilterType.Boolean)
                        e.Filter.Add("Inversion", FilterOperator.Equal, False, FilterType.Boolean)

                    Case enumTipoGasto.Inversion
                        e.Filter.Add("Compra", FilterOperator.Equal, False, FilterType.Boolean)
                        e.Filter.Add("Venta", FilterOperator.Equal, False, FilterType.Boolean)
                        e.Filter.Add("Gasto", FilterOperator.Equal, False, FilterType.Boolean)
                        e.Filter.Add("Inversion", FilterOperator.Equal, True, FilterType.Boolean)

                End Select

                If fwiContabilizado.Value = enumBoolean.No Then
                    e.Filter.Add("Estado", FilterOperator.Equal, 0, FilterType.Numeric)
                ElseIf fwiContabilizado.Value = enumBoolean.Si Then
                    e.Filter.Add("Estado", FilterOperator.Equal, 1, FilterType.Numeric)
                End If

                ' Declared or not is decided by whether NDeclaracionIVA is null, independently of
                ' Estado.
                If fwiDeclarado.Value = enumBoolean.No Then
                    e.Filter.Add(New IsNullFilterItem("NDeclaracionIVA", True))
                ElseIf fwiDeclarado.Value = enumBoolean.Si Then
                    e.Filter.Add(New IsNullFilterItem("NDeclaracionIVA", False))
                End If
            End If

        Catch ex As Exception
            ' Cancelling here keeps the query from running with a partly built filter.
            e.Cancel = True
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub CIIVACompraLineaIntracom_QueryExecuted(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles MyBase.QueryExecuted
        ' Totals are recomputed from the rows the query just put in the grid.
        CalcularTotales()
    End Sub

    Private Sub CIIVACompraLineaIntracom_FilterCleared(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        ' Clearing the filter widens the search to every expense type and to every posting and
        ' declaration state, unlike the defaults set in Load.
        fwiGasto.Value = enumTipoGasto.Todo
        fwiGasto.Text = "Todo"

        fwiDeclarado.Value = enumBoolean.Todo
        fwiContabilizado.Value = enumBoolean.Todo
    End Sub

#Region " Declaraciones "

    ''' <summary>
    ''' Binds the posted, declared and expense-type combos and the counters of the
    ''' FacturaCompraCabecera entity. It then builds both declaration lists with no restriction,
    ''' which also triggers the one-time fetch of the declaration data.
    ''' </summary>
    Private Sub CargarListas()
        Try
            ' Cargar combos de declaraciones IVA
            fwiContabilizado.DataSource = EnumData.EnumView("enumBoolean")
            fwiDeclarado.DataSource = EnumData.EnumView("enumBoolean")
            fwiGasto.DataSource = EnumData.EnumView("enumTipoGasto")

            ' Obtener información para el combo de Contadores
            Dim rclsContador As Cyrinex.Expertis.Business.Negocio.EntidadContador
            Dim rdtbContador As DataTable

            rclsContador = New Negocio.EntidadContador
            rdtbContador = rclsContador.Filter(New StringFilterItem("Entidad", "FacturaCompraCabecera"))

            ' Rellenar el combo de contadores
            fwiContador.DataSource = rdtbContador

            ActualizarListasDecl(-1, -1)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' -1 in either argument means no restriction. The year argument only narrows the number list
    ''' and the number argument only narrows the year list. Example with cached rows (2023,1),
    ''' (2023,2) and (2024,1): the call (2023, -1) gives numbers {1,2} and years {2023,2024}.
    ''' </summary>
    Private Sub ActualizarListasDecl(ByVal añoDeclaracion As Integer, ByVal nDeclaracion As Integer)
        Dim rclsFacturaCompraLinea As Negocio.FacturaCompraLinea
        Dim rdtbDeclaracionesAño As DataTable
        Dim rdtbDeclaracionesNDecl As DataTable

        Try
            rclsFacturaCompraLinea = New Negocio.FacturaCompraLinea

            ' Carga única de datos...
            If mrcsFactDecl Is Nothing Then
                ' If this fetch throws, the cache stays Nothing and the next call tries again.
                mrcsFactDecl = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Negocio.FacturaCompraLinea.ObtenerDatosDeclaracionCompraLineaIntracomunitaria, Nothing)
            End If

            rdtbDeclaracionesNDecl = New DataTable
            rdtbDeclaracionesNDecl.Columns.Add("Número", GetType(Integer))
            ' The single-column primary keys let Rows.Contains drop duplicate values, so each
            ' number or year appears once.
            rdtbDeclaracionesNDecl.PrimaryKey = New DataColumn() {rdtbDeclaracionesNDecl.Columns(0)}

            rdtbDeclaracionesAño = New DataTable
            rdtbDeclaracionesAño.Columns.Add("Año", GetType(Integer))
            rdtbDeclaracionesAño.PrimaryKey = New DataColumn() {rdtbDeclaracionesAño.Columns(0)}

            Dim rdrNew As DataRow
            For Each rdrFilaDecl As DataRow In mrcsFactDecl.Rows
                ' Rows with a null number are skipped, and a number already in the list is not
                ' tested again against the year.
                If Not rdrFilaDecl.Item("NDeclaracionIVA") Is DBNull.Value AndAlso Not rdtbDeclaracionesNDecl.Rows.Contains(rdrFilaDecl.Item("NDeclaracionIVA")) Then
                    ' Or evaluates both operands, but the AndAlso inside skips the comparison when
                    ' the row's year is null.
                    If añoDeclaracion = -1 Or (Not rdrFilaDecl.Item("AñoDeclaracionIVA") Is DBNull.Value AndAlso añoDeclaracion = rdrFilaDecl.Item("AñoDeclaracionIVA")) Then
                        rdrNew = rdtbDeclaracionesNDecl.NewRow
                        rdrNew.Item(0) = rdrFilaDecl.Item("NDeclaracionIVA")
                        rdtbDeclaracionesNDecl.Rows.Add(rdrNew)
                    End If
                End If
                If Not rdrFilaDecl.Item("AñoDeclaracionIVA") Is DBNull.Value AndAlso Not rdtbDeclaracionesAño.Rows.Contains(rdrFilaDecl.Item("AñoDeclaracionIVA")) Then
                    If nDeclaracion = -1 Or (Not rdrFilaDecl.Item("NDeclaracionIVA") Is DBNull.Value AndAlso nDeclaracion = rdrFilaDecl.Item("NDeclaracionIVA")) Then
                        rdrNew = rdtbDeclaracionesAño.NewRow
                        rdrNew.Item(0) = rdrFilaDecl.Item("AñoDeclaracionIVA")
                        rdtbDeclaracionesAño.Rows.Add(rdrNew)
                    End If
                End If
            Next

            rdtbDeclaracionesNDecl.DefaultView.Sort = "Número"
            fwiNDecl.DataSource = rdtbDeclaracionesNDecl.DefaultView
            ' RetrieveStructure rebuilds the dropdown's columns for the new table, because the
            ' data source is replaced on every rebuild.
            fwiNDecl.DropDownList.RetrieveStructure()

            rdtbDeclaracionesAño.DefaultView.Sort = "Año"
            fwiAñoDecl.DataSource = rdtbDeclaracionesAño.DefaultView
            fwiAñoDecl.DropDownList.RetrieveStructure()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' Adds BaseImponibleA and ImpIntrastatA over the grid's rows, skipping nulls. Rows with base
    ''' 100 and VAT 21, and base 50 and null VAT, give 150, 21 and 171 before rounding. An empty or
    ''' missing table writes zeros.
    ''' </summary>
    Private Function CalcularTotales() As Long
        Dim rdtbFacturas As DataTable
        Dim dblTotalBImp As Double
        Dim dblTotalIVA As Double

        Try
            ' CType throws if the grid's source is not a DataTable; the message is shown and the
            ' total boxes keep their previous values.
            rdtbFacturas = CType(Grid.DataSource, DataTable)

            If Not rdtbFacturas Is Nothing AndAlso rdtbFacturas.Rows.Count > 0 Then
                For Each rdrFactura As DataRow In rdtbFacturas.Rows
                    If Not rdrFactura.Item("BaseImponibleA") Is DBNull.Value Then
                        dblTotalBImp += CDbl(rdrFactura.Item("BaseImponibleA"))
                    End If
                    If Not rdrFactura.Item("ImpIntrastatA") Is DBNull.Value Then
                        dblTotalIVA += CDbl(rdrFactura.Item("ImpIntrastatA"))
                    End If
                Next
            End If

            ' Se liberan las referencias a los DataTables
            rdtbFacturas = Nothing

            fwiTotalBImp.Value = Cyrinex.Expertis.Engine.[Global].xRound(dblTotalBImp, CInt(mlngDecA))
            fwiTotalIVA.Value = Cyrinex.Expertis.Engine.[Global].xRound(dblTotalIVA, CInt(mlngDecA))
            ' The total rounds the unrounded sum, so it can differ in the last decimal from the
            ' sum of the two rounded boxes above.
            fwiTotal.Value = Cyrinex.Expertis.Engine.[Global].xRound(dblTotalBImp + dblTotalIVA, CInt(mlngDecA))

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

    Private Function AccionImprimir() As Long

    End Function

    Private Sub Grid_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.ColumnButtonClick
        Dim frmDetalleIvas As frmIvas

        Try
            ' Only the "Ivas" column button acts. It opens the VAT detail of the current row's
            ' IDFactura as a modal dialog and disposes it once the dialog is closed.
            If e.Column.Key = "Ivas" Then
                frmDetalleIvas = New frmIvas(True)
                frmDetalleIvas.FilterCriteria = New NumberFilterItem("IDFactura", FilterOperator.Equal, Grid.GetValue("IDFactura"))
                frmDetalleIvas.ShowDialog()
                frmDetalleIvas.Dispose()
                frmDetalleIvas = Nothing
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        ' Estado 0 gets image 0; any other value gets image 1 and the bold style.
        If e.Row.Cells("Estado").Value = 0 Then
            e.Row.Cells("Estado").ImageIndex = 0
        Else
            e.Row.Cells("Estado").ImageIndex = 1
            e.Row.RowStyle = estiloContNegrita
        End If
    End Sub

    Private Sub Grid_LoadingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.LoadingRow
        ' Rounds the VAT and total cells to currency A's decimals as each row loads.
        ' BaseImponibleA is left as stored.
        e.Row.Cells("ImpIntrastatA").Value = Cyrinex.Expertis.Engine.[Global].xRound(CDbl(e.Row.Cells("ImpIntrastatA").Value), CInt(mlngDecA))
        e.Row.Cells("TotalA").Value = Cyrinex.Expertis.Engine.[Global].xRound(CDbl(e.Row.Cells("TotalA").Value), CInt(mlngDecA))
    End Sub

    Private Sub fwiNDecl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiNDecl.Enter
        Try
            ' Narrows the number list to the chosen year. An empty or non-numeric year rebuilds
            ' the full list.
            If IsNumeric(fwiAñoDecl.Value) Then
                ActualizarListasDecl(CInt(fwiAñoDecl.Value), -1)
            Else
                ActualizarListasDecl(-1, -1)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub fwiAñoDecl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiAñoDecl.Enter
        Try
            ' Narrows the year list to the chosen declaration number, and falls back to the full
            ' list when no number is chosen.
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
    ''' The report filter is rebuilt by Filtro from the current controls, not taken from the last
    ''' query, so control changes made since the last search are reflected in the report.
    ''' </summary>
    Private Sub ImprimirInforme(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        Dim frmOpcionesInforme As Cyrinex.Expertis.Application.ERP.IvaCompra.frmInforme
        Dim dlgRes As DialogResult
        Dim rptIVAComp As Cyrinex.Expertis.Engine.UI.Report
        Dim rflt As Cyrinex.Expertis.Engine.Filter

        Try
            frmOpcionesInforme = New Cyrinex.Expertis.Application.ERP.IvaCompra.frmInforme
            frmOpcionesInforme.Lineas = True
            frmOpcionesInforme.Intracom = True

            frmOpcionesInforme.FormOrigen = frmInforme.FormularioOrigen.IVACompraLineaIntracom

            dlgRes = frmOpcionesInforme.ShowDialog()

            If dlgRes = DialogResult.OK Then
                rptIVAComp = New Cyrinex.Expertis.Engine.UI.Report("IVACTI")

                rptIVAComp.Formulas.Item("NDecimales").Text = CStr(mlngDecA)
                rptIVAComp.Formulas.Item("DescMoneda").Text = mstrDescMonedaA
                rptIVAComp.Formulas.Item("Resumen").Text = CStr(CInt(frmOpcionesInforme.Resumen))
                ' fwiFechaMayor is the lower date bound and fwiFechaMenor the upper one, matching
                ' the filters they build.
                rptIVAComp.Formulas.Item("FechaDesde").Text = fwiFechaMayor.Text
                rptIVAComp.Formulas.Item("FechaHasta").Text = fwiFechaMenor.Text
                rptIVAComp.Formulas.Item("ClienteProveedor").Text = "Proveedor"

                rptIVAComp.Formulas.Item("Titulo").Text = frmOpcionesInforme.CaptionInforme

                rflt = Me.Filtro

                ' The dialog's VAT type is added alongside any IdTipoIVA condition Filtro already
                ' holds. The filter joins its items with And, so two different types leave no
                ' rows.
                If frmOpcionesInforme.TipoIVA <> String.Empty Then
                    rflt.Add(New StringFilterItem("IdTipoIVA", FilterOperator.Equal, frmOpcionesInforme.TipoIVA))
                End If

                rptIVAComp.Filter.Add(rflt)

                ExpertisApp.OpenReport(rptIVAComp)
            End If

            ' The options dialog is disposed in the Finally block, on every path.

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            If Not frmOpcionesInforme Is Nothing Then frmOpcionesInforme.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the QueryExecuting conditions as a standalone And filter for the report. Invoice
    ''' range, supplier, VAT type, counter and fiscal year are added only when their box has text;
    ''' dates and declaration year and number are always added with the control values.
    ''' </summary>
    Private Function Filtro() As Cyrinex.Expertis.Engine.Filter
        Dim rprmFiltroGeneral As Cyrinex.Expertis.Engine.Filter

        Try
            rprmFiltroGeneral = New Cyrinex.Expertis.Engine.Filter(FilterUnionOperator.And)

            If fwiFactDesde.TextLength > 0 Then
                rprmFiltroGeneral.Add(New StringFilterItem("NFactura", FilterOperator.GreaterThanOrEqual, fwiFactDesde.Text))
            End If

            If fwiFactHasta.TextLength > 0 Then
                rprmFiltroGeneral.Add(New StringFilterItem("NFactura", FilterOperator.LessThanOrEqual, fwiFactHasta.Text))
            End If

            If fwiIdProveedor.TextLength > 0 Then
                rprmFiltroGeneral.Add(New StringFilterItem("IDProveedor", FilterOperator.Equal, fwiIdProveedor.Text))
            End If

            rprmFiltroGeneral.Add(New DateFilterItem("FechaFactura", FilterOperator.GreaterThanOrEqual, fwiFechaMayor.Value))
            rprmFiltroGeneral.Add(New DateFilterItem("FechaFactura", FilterOperator.LessThanOrEqual, fwiFechaMenor.Value))

            rprmFiltroGeneral.Add(New NumberFilterItem("AñoDeclaracionIVA", FilterOperator.Equal, fwiAñoDecl.Value))
            rprmFiltroGeneral.Add(New NumberFilterItem("NDeclaracionIVA", FilterOperator.Equal, fwiNDecl.Value))

            If fwiIdTipoIva.TextLength > 0 Then
                rprmFiltroGeneral.Add(New StringFilterItem("IdTipoIVA", FilterOperator.Equal, fwiIdTipoIva.Value))
            End If

            If fwiContador.TextLength > 0 Then
                rprmFiltroGeneral.Add(New StringFilterItem("IdContador", FilterOperator.Equal, fwiContador.Value))
            End If
            If fwiEjerCont.TextLength > 0 Then
                rprmFiltroGeneral.Add(New StringFilterItem("IdEjercicio", FilterOperator.Equal, fwiEjerCont.Value))
            End If

            ' Same expense-type mapping as in QueryExecuting; a change to one must be made in
            ' both.
            Select Case CInt(fwiGasto.Value)
                Case enumTipoGasto.Gasto
                    rprmFiltroGeneral.Add(New BooleanFilterItem("Compra", FilterOperator.Equal, True))
                    rprmFiltroGeneral.Add(New BooleanFilterItem("Venta", FilterOperator.Equal, False))
                    rprmFiltroGeneral.Add(New BooleanFilterItem("Gasto", FilterOperator.Equal, False))
                    rprmFiltroGeneral.Add(New BooleanFilterItem("Inversion", FilterOperator.Equal, False))

                Case enumTipoGasto.Compra
                    rprmFiltroGeneral.Add(New BooleanFilterItem("Compra", FilterOperator.Equal, False))
                    rprmFiltroGeneral.Add(New BooleanFilterItem("Venta", FilterOperator.Equal, False))
                    rprmFiltroGeneral.Add(New BooleanFilterItem("Gasto", FilterOperator.Equal, True))
                    rprmFiltroGeneral.Add(New BooleanFilterItem("Inversion", FilterOperator.Equal, False))

                Case enumTipoGasto.Inversion
                    rprmFiltroGeneral.Add(New BooleanFilterItem("Compra", FilterOperator.Equal, False))
                    rprmFiltroGeneral.Add(New BooleanFilterItem("Venta", FilterOperator.Equal, False))
                    rprmFiltroGeneral.Add(New BooleanFilterItem("Gasto", FilterOperator.Equal, False))
                    rprmFiltroGeneral.Add(New BooleanFilterItem("Inversion", FilterOperator.Equal, True))

            End Select

            If fwiContabilizado.Value = enumBoolean.No Then
                rprmFiltroGeneral.Add(New NumberFilterItem("Estado", FilterOperator.Equal, 0))
            ElseIf fwiContabilizado.Value = enumBoolean.Si Then
                rprmFiltroGeneral.Add(New NumberFilterItem("Estado", FilterOperator.Equal, 1))
            End If

            If fwiDeclarado.Value = enumBoolean.No Then
                rprmFiltroGeneral.Add(New IsNullFilterItem("NDeclaracionIVA", True))
            ElseIf fwiDeclarado.Value = enumBoolean.Si Then
                rprmFiltroGeneral.Add(New IsNullFilterItem("NDeclaracionIVA", False))
            End If

            Return rprmFiltroGeneral

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

End Class
