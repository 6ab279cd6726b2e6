' Lists purchase delivery note lines that match the search criteria, lets the user check lines and
' adjust quantities, and sends the checked lines to General.Facturar. On load, the form registers
' the toolbar and grid actions, fills the year combo, sets the numeric filters to zero and reads
' installation parameters. QueryExecuting turns the search controls into query filters. Cell edits
' keep CantidadMarca1 and CantidadMarca2 linked through FactorConversion and cap CantidadMarca1 at
' QPendiente. The flags BlnMarcarTodos and BlnMsgMostrar are shared by the check-all events and
' CheckingRecord, so rows refused during a check-all produce one summary warning instead of one
' warning per row.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.CommonMembers

Partial Public Class MntoAutoFacturacion

    ''' <summary>
    ''' True only between CheckingAllRecord and AllRecordChecked, so Grid_CheckingRecord knows to
    ''' defer its warning during a check-all.
    ''' </summary>
    Public BlnMarcarTodos As Boolean = False
    ''' <summary>
    ''' Set when a row is refused during a check-all; AllRecordChecked shows one message for all
    ''' such rows and then clears it.
    ''' </summary>
    Public BlnMsgMostrar As Boolean = False

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()
        txtImporte.Value = DBNull.Value
        ' Blank at construction; outside design mode, the Load handler then sets both to 0 through
        ' InitFilterCriteria.
        txtPendiente.Value = DBNull.Value
    End Sub

    Private Sub MntoAutoFacturacion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The guard keeps the designer from running action registration, combo filling and the
        ' parameter lookup.
        If Not Me.DesignMode Then
            LoadToolBarActions()
            LoadGridActions()
            RellenarComboAños(cbxAño)
            InitFilterCriteria()
            ' The default year limits the delivery note number lookups in
            ' AdvIDAlbaranDesde_Hasta_SetPredefinedFilter.
            cbxAño.Value = Today.Year
            LoadParams()
        End If
    End Sub

    Private Sub LoadToolBarActions()
        Me.FormActions.Add("Facturar", New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf Facturacion), ExpertisApp.GetIcon("xFacturaCompra.ico"))
    End Sub

    Private Sub LoadGridActions()
        Grid.Actions.Add("Ver Albarán", New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf AbrirAlbaran), ExpertisApp.GetIcon("xAlbaranCompra.ico"))

    End Sub
    Private Sub InitFilterCriteria()
        ' With 0, the GreaterThan filters in QueryExecuting require Importe > 0 and QPendiente >
        ' 0, so a line with QPendiente 0 is not listed.
        txtImporte.Value = 0
        txtPendiente.Value = 0
    End Sub

    Private Sub LoadParams()
        Dim bolExpertisSAAS As Boolean
        Dim parInstalacion As New Cyrinex.Expertis.Business.General.Parametro
        bolExpertisSAAS = parInstalacion.ExpertisSAAS
        ' Hides the column only. Grid_FormattingRow and Grid_Click still read EntregasACuenta, so
        ' the column must remain in the data.
        If bolExpertisSAAS Then Grid.Columns("EntregasACuenta").Visible = False
    End Sub

    Private Sub AbrirAlbaran()
        General.AbrirMntoAlbaran(CType(Grid.Value("IdAlbaran"), Integer))
    End Sub

    Private Sub Facturacion()

        ' Only checked rows are invoiced. Afterwards, checks are cleared and the query is run
        ' again, so the grid reloads from the data source.
        If Grid.CheckedRecordsCount > 0 Then
            General.Facturar(Grid.CheckedRecords, AdvIDContador.Text, Cursor, True, Date.MinValue)

            UnCheckAllRecords()
            Execute()
        Else
            ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    Private Sub MntoAutoFacturacion_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        e.Filter.Add("IDProveedor", Cyrinex.Expertis.Engine.FilterOperator.Equal, AdvIDProveedor.Text, Cyrinex.Expertis.Engine.FilterType.String)
        e.Filter.Add("IDArticulo", Cyrinex.Expertis.Engine.FilterOperator.Equal, AdvIDArticulo.Text, Cyrinex.Expertis.Engine.FilterType.String)
        ' NAlbaran bounds use FilterType.String, so the range is applied to the number as a
        ' string.
        e.Filter.Add("NAlbaran", Cyrinex.Expertis.Engine.FilterOperator.GreaterThanOrEqual, AdvIDAlbaranDesde.Text, Cyrinex.Expertis.Engine.FilterType.String)
        e.Filter.Add("NAlbaran", Cyrinex.Expertis.Engine.FilterOperator.LessThanOrEqual, AdvIDAlbaranHasta.Text, Cyrinex.Expertis.Engine.FilterType.String)
        e.Filter.Add("FechaAlbaran", Cyrinex.Expertis.Engine.FilterOperator.GreaterThanOrEqual, cbxFechaDesde.Text, Cyrinex.Expertis.Engine.FilterType.Date)
        e.Filter.Add("FechaAlbaran", Cyrinex.Expertis.Engine.FilterOperator.LessThanOrEqual, cbxFechaHasta.Text, Cyrinex.Expertis.Engine.FilterType.Date)
        e.Filter.Add("Importe", Cyrinex.Expertis.Engine.FilterOperator.GreaterThan, txtImporte.Text, Cyrinex.Expertis.Engine.FilterType.Numeric)
        e.Filter.Add("QPendiente", Cyrinex.Expertis.Engine.FilterOperator.GreaterThan, txtPendiente.Text, Cyrinex.Expertis.Engine.FilterType.Numeric)
        e.Filter.Add("IDObra", Cyrinex.Expertis.Engine.FilterOperator.Equal, AdvIDObra.Value, Cyrinex.Expertis.Engine.FilterType.Numeric)
        e.Filter.Add("IDTrabajo", Cyrinex.Expertis.Engine.FilterOperator.Equal, AdvIDTrabajo.Value, Cyrinex.Expertis.Engine.FilterType.Numeric)
        e.Filter.Add("TipoFacturacion", Cyrinex.Expertis.Engine.FilterOperator.Equal, AdvIDTrabajo.Text, Cyrinex.Expertis.Engine.FilterType.Numeric)
        ' BitwiseAnd keeps only lines whose TipoLineaAlbaran has the EnStock flag set.
        e.Filter.Add("TipoLineaAlbaran", Cyrinex.Expertis.Engine.FilterOperator.BitwiseAnd, enumaclTipoLineaAlbaran.EnStock, Cyrinex.Expertis.Engine.FilterType.Numeric)

        e.Filter.Add("IDCentroGestion", Cyrinex.Expertis.Engine.FilterOperator.Equal, AdvCentroGestion.Value)
    End Sub

    ''' <summary>
    ''' The base clearing runs first; then the numeric filters go back to 0 instead of blank, and
    ''' the date boxes are emptied through their inner text boxes.
    ''' </summary>
    Protected Overrides Sub OnFilterClearing(ByVal e As System.EventArgs)
        MyBase.OnFilterClearing(e)
        InitFilterCriteria()
        cbxFechaDesde.TextBox.Clear()
        cbxFechaHasta.TextBox.Clear()
    End Sub

    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record Then
            Dim EntregasaCuenta As Boolean = CType(e.Row.Cells("EntregasACuenta").Value, Boolean)
            ' Image index 0 marks rows that have EntregasACuenta set.
            If EntregasaCuenta Then e.Row.Cells("EntregasACuenta").ImageIndex = 0

            ' A factor of 0 means the two quantities are not linked. Those cells get
            ' FormatoSinFactor, which matches Grid_CellUpdated skipping the conversion for that
            ' row.
            If e.Row.Cells("FactorConversion").Value = 0 Then
                e.Row.Cells("CantidadMarca1").FormatStyle = Grid.FormatStyles("FormatoSinFactor")
                e.Row.Cells("CantidadMarca2").FormatStyle = Grid.FormatStyles("FormatoSinFactor")
            End If
        End If
    End Sub

    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        ' The dialog opens only for a cell click in the EntregasACuenta column on a row where that
        ' value is true. It is opened with AñadirEntregas False, for the purchase circuit, with
        ' the row's supplier.
        If Grid.HitTest = Janus.Windows.GridEX.GridArea.Cell Then
            Dim Col As Janus.Windows.GridEX.GridEXColumn = Grid.ColumnFromPoint
            If Not IsNothing(Col) Then
                Select Case Col.Key
                    Case "EntregasACuenta"
                        If CType(Grid.Value(Col.Key), Boolean) Then
                            Dim frm As New CommonClasses.frmVerEntregasACuenta
                            frm.AñadirEntregas = False
                            frm.CircuitoOrigen = Circuito.Compras
                            frm.IDClienteProveedor = CType(Grid.Value("IDProveedor"), String)
                            frm.DescClienteProveedor = CType(Grid.Value("DescProveedor"), String)
                            frm.ShowDialog()
                        End If
                End Select
            End If
        End If
    End Sub

    Private Sub Grid_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles Grid.UpdatingCell
        Select Case e.Column.Key
            Case "CantidadMarca1"
                ' An empty value is accepted without checks. A non-numeric value cancels the edit.
                ' A numeric value above QPendiente is replaced by InitialValue: with QPendiente
                ' 10, entering 12 shows the message and restores the previous quantity.
                If Length(e.Value) > 0 Then
                    If IsNumeric(e.Value) Then
                        If e.Value > Grid.Value("QPendiente") Then
                            ExpertisApp.GenerateMessage("La cantidad a facturar no puede ser mayor que la cantidad pendiente.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            e.Value = e.InitialValue
                        End If
                    Else
                        e.Cancel = True
                        ExpertisApp.GenerateMessage("Campo no numérico.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                End If
        End Select
    End Sub
    Protected Overridable Sub Grid_CheckingRecord(ByVal sender As Object, ByVal e As Expertis.Engine.UI.CheckingEventArgs) Handles Grid.CheckingRecord
        ' Only checking is validated; unchecking always passes. A row whose NSERIECheck is true is
        ' refused. Outside a check-all, the warning is shown at once; during one, only
        ' BlnMsgMostrar is set, for the summary.
        If e.CheckState = CheckStates.Checked Then
            Dim oDRV As System.Data.DataRowView = e.Row.DataRow
            If CType(e.Row.Cells("NSERIECheck").Value, Boolean) Then
                If Not BlnMarcarTodos Then
                    ExpertisApp.GenerateMessage("El Albaran seleccionado tiene pendiente en sus lineas el desglose de los Numeros de Serie.|Por favor, revise los datos.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, vbNewLine)
                Else
                    BlnMsgMostrar = True
                End If
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub Grid_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.CellUpdated
        Select Case e.Column.Key
            Case "CantidadMarca1"
                ' CantidadMarca2 = CantidadMarca1 × factor and CantidadMarca1 = CantidadMarca2 /
                ' factor; with factor 2.5, entering 4 gives 10, and entering 10 gives 4. A zero
                ' factor skips the update, which also avoids dividing by zero.
                If Grid.GetValue("FactorConversion") <> 0 Then
                    Grid.Value("CantidadMarca2") = Nz(Grid.GetValue("CantidadMarca1"), 0) * Grid.GetValue("FactorConversion")
                End If
            Case "CantidadMarca2"
                If Grid.GetValue("FactorConversion") <> 0 Then
                    Grid.Value("CantidadMarca1") = Nz(Grid.GetValue("CantidadMarca2"), 0) / Grid.GetValue("FactorConversion")
                End If
        End Select
    End Sub

    Private Sub AdvIDContador_SetPredefinedFilter(ByVal sender As Object, ByVal e As Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDContador.SetPredefinedFilter
        ' The counter lookup offers only counters whose Entidad is FacturaCompraCabecera.
        e.Filter.Add("Entidad", Cyrinex.Expertis.Engine.FilterOperator.Equal, "FacturaCompraCabecera")
    End Sub

    Private Sub AdvIDAlbaranDesde_Hasta_SetPredefinedFilter(ByVal sender As Object, ByVal e As Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDAlbaranDesde.SetPredefinedFilter, AdvIDAlbaranHasta.SetPredefinedFilter
        ' Both delivery note lookups are limited to the selected year; with no year, they are not
        ' filtered by year.
        If Length(cbxAño.Value) > 0 Then
            e.Filter.Add("YEAR(FechaAlbaran)", cbxAño.Value)
        End If
    End Sub

    Private Sub MntoAutoFacturacion_CheckingAllRecord(ByVal sender As Object, ByVal e As Expertis.Engine.UI.CheckingAllEventArgs) Handles Me.CheckingAllRecord
        ' Raised before the per-row checking events of a check-all, so the flag is set while they
        ' run.
        BlnMarcarTodos = True
    End Sub

    Protected Overridable Sub MntoAutoFacturacion_AllRecordChecked(ByVal sender As Object, ByVal e As Expertis.Engine.UI.AllCheckedEventArgs) Handles Me.AllRecordChecked
        BlnMarcarTodos = False
        ' After every row of the check-all has been processed, one message covers all refused
        ' rows.
        If BlnMsgMostrar Then
            ExpertisApp.GenerateMessage("Hay Albaranes que no se han permitido seleccionar: queda pendiente que se les hagan el desglose de los Numeros de Serie en sus lineas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            BlnMsgMostrar = False
        End If
    End Sub

End Class
