' Drives a query form that lists sales invoices for VAT review and totals their base, VAT and
' surcharge amounts. On load it fills the option lists, reads the currency's decimal places,
' builds the VAT-declaration year and number dropdowns from a cached table, and adds a grid action
' that opens an invoice. Before each query it validates the filter controls and turns them into
' filter items. After each query it recomputes the totals. Whenever one declaration dropdown gets
' focus, its list is rebuilt and narrowed by the other dropdown's current value. Option Compare
' Text makes string comparisons such as column keys case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.UI

Public Class CIIVAVentaAutoFactura
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    ''' <summary>
    ''' Cache of invoice VAT data behind both declaration dropdowns; it is fetched again only while
    ''' it is Nothing or has no rows.
    ''' </summary>
    Private MDtFactDecla As DataTable
    ''' <summary>
    ''' Decimal places from the first currency row; CalcularTotales rounds every total to this.
    ''' </summary>
    Private MIntDec As Integer
    Private MStrDescMoneda As String
    ''' <summary>
    ''' Set on each query; holds the id returned by SaveServerChecks, which the IdProcess filter
    ''' matches when Seleccionado is Si.
    ''' </summary>
    Private miGuid As Guid

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub LoadForm()

        Me.Grid.FrozenColumn("Estado")
        Me.Grid.FrozenColumn("NFactura")

        ' Default filters: accounted invoices only, undeclared only, any selection state.
        Me.fwiContabilizado.Value = enumBoolean.Si
        Me.fwiSeleccionado.Value = enumBoolean.Todos
        Me.fwiDeclarado.Value = enumBoolean.no

        Dim dt As DataTable = ExecuteTask(Of Object, DataTable)(AddressOf General.Moneda.ObtenerMonedaA, New Object)

        ' Assumes the currency lookup returns at least one row; no row would fail here.
        MIntDec = dt.Rows(0)("NDecimalesImp")
        MStrDescMoneda = dt.Rows(0)("DescMoneda")

        Dim oParam As New Parametro
        ' When the accounting parameter is off, the state filter is relabelled and the fiscal-year
        ' filter is hidden.
        If Not oParam.Contabilidad Then
            Me.lblfwiContabilizado.Text = "Validado"
            Me.fwiEjerCont.Visible = False
            Me.lblfwiEjerCont.Visible = False
        End If

    End Sub

    Private Sub LoadActions()
        Me.Grid.Actions.Add("Ver Factura", AddressOf AccionAbrirFactura, ExpertisApp.GetIcon("xFacturaVenta.ico"))
    End Sub

    Private Sub LoadEnums()
        Me.fwiContabilizado.DataSource = EnumData.EnumView("enumBoolean")
        Me.fwiDeclarado.DataSource = EnumData.EnumView("enumBoolean")
        Me.fwiSeleccionado.DataSource = EnumData.EnumView("enumBoolean")
        Me.fwiContador.DataSource = New EntidadContador().Filter(New FilterItem("Entidad", FilterOperator.Equal, "FacturaVentaCabecera"))
    End Sub
    ''' <summary>
    ''' Builds distinct sorted lists of declaration numbers and years; -1 means no restriction. With
    ''' rows (2023,1), (2023,2), (2024,1) and IntAñoDecla=2023, numbers are {1,2}, and years with
    ''' IntNDecla=-1 are {2023,2024}.
    ''' </summary>
    Private Sub LoadListasDecla(ByVal IntAñoDecla As Integer, ByVal IntNDecla As Integer)

        If MDtFactDecla Is Nothing OrElse MDtFactDecla.Rows.Count = 0 Then
            MDtFactDecla = ExecuteTask(Of Object, DataTable)(AddressOf Negocio.FacturaVentaCabecera.ObtenerDatosIVAVenta, Nothing)
        End If

        Dim oDtNDecla As New DataTable
        oDtNDecla.Columns.Add("Número", GetType(Integer))
        ' The primary key lets Rows.Contains find duplicates, so each value is added only once.
        oDtNDecla.PrimaryKey = New DataColumn() {oDtNDecla.Columns(0)}
        Dim oDtAñoDecla As New DataTable
        oDtAñoDecla.Columns.Add("Año", GetType(Integer))
        oDtAñoDecla.PrimaryKey = New DataColumn() {oDtAñoDecla.Columns(0)}

        Dim oNDeclarow, oAñoDeclarow As DataRow
        For Each row As DataRow In MDtFactDecla.Select
            If Length(row("NDeclaracionIVA")) > 0 Then
                If Not oDtNDecla.Rows.Contains(row("NDeclaracionIVA")) Then
                    ' A number is kept only when no year is given or its own row's year equals the
                    ' given year.
                    If IntAñoDecla = -1 OrElse (CBool(Length(row("AñoDeclaracionIVA")) > 0) AndAlso IntAñoDecla = row("AñoDeclaracionIVA")) Then
                        oNDeclarow = oDtNDecla.NewRow
                        oNDeclarow("Número") = row("NDeclaracionIVA")
                        oDtNDecla.Rows.Add(oNDeclarow)
                    End If
                End If
            End If
            If Length(row("AñoDeclaracionIVA")) > 0 Then
                If Not oDtAñoDecla.Rows.Contains(row("AñoDeclaracionIVA")) Then
                    ' Same rule in reverse: a year is kept only when no number is given or its
                    ' row's number matches.
                    If IntNDecla = -1 OrElse (CBool(Length(row("NDeclaracionIVA")) > 0) AndAlso IntNDecla = row("NDeclaracionIVA")) Then
                        oAñoDeclarow = oDtAñoDecla.NewRow
                        oAñoDeclarow("Año") = row("AñoDeclaracionIVA")
                        oDtAñoDecla.Rows.Add(oAñoDeclarow)
                    End If
                End If
            End If
        Next


        ' Sorted views are bound and RetrieveStructure refreshes the dropdown columns for the new
        ' source.
        oDtNDecla.DefaultView.Sort = "Número"
        Me.fwiNDecl.DataSource = oDtNDecla.DefaultView
        Me.fwiNDecl.DropDownList.RetrieveStructure()

        oDtAñoDecla.DefaultView.Sort = "Año"
        Me.fwiAñoDecl.DataSource = oDtAñoDecla.DefaultView
        Me.fwiAñoDecl.DropDownList.RetrieveStructure()


    End Sub

    ''' <summary>
    ''' Sums the raw grid amounts, skipping DBNull, then rounds each total; the grand total rounds
    ''' the unrounded sum, so it can differ slightly from adding the three rounded totals.
    ''' </summary>
    Private Sub CalcularTotales()

        Dim dtTabla As DataTable = Me.Grid.DataSource

        Dim BImp As Double
        Dim TIVA As Double
        Dim TRE As Double

        ' An empty or missing grid source leaves all totals at zero.
        If Not dtTabla Is Nothing AndAlso dtTabla.Rows.Count > 0 Then
            Dim oVenta As DataRow
            For Each oVenta In dtTabla.Select
                If Not oVenta("BaseImponibleA") Is DBNull.Value Then BImp += oVenta("BaseImponibleA")
                If Not oVenta("ImpIVAA") Is DBNull.Value Then TIVA += oVenta("ImpIVAA")
                If Not oVenta("ImpREA") Is DBNull.Value Then TRE += oVenta("ImpREA")
            Next
        End If

        fwiTotalBImp.Value = Engine.Global.xRound(BImp, MIntDec)
        fwiTotalIVA.Value = Engine.Global.xRound(TIVA, MIntDec)
        fwiTotalRE.Value = Engine.Global.xRound(TRE, MIntDec)

        fwiTotal.Value = Engine.Global.xRound(BImp + TIVA + TRE, MIntDec)


    End Sub
    Private Sub AccionAbrirFactura()
        ' An already open invoice form is closed so it reopens filtered on the current row's
        ' IDFactura.
        If ExpertisApp.IsFormOpen("MFACTV") Then ExpertisApp.CloseForm("MFACTV")
        ExpertisApp.OpenForm("MFACTV", New FilterItem("IDFactura", FilterOperator.Equal, Me.Grid.GetValue("IDFactura")))
    End Sub

    ''' <summary>
    ''' LoadEnums runs first so that the combo values set in LoadForm have data sources; the
    ''' declaration lists start unrestricted.
    ''' </summary>
    Private Sub CIIVAVenta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadEnums()

        LoadForm()

        LoadListasDecla(-1, -1)

        LoadActions()

    End Sub

    Private Sub CIIVAVenta_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting

        ' Cancels when the from date is later than the to date, but does not exit, so the filters
        ' below are still built.
        If Length(fwiFechaMayor.Value) > 0 AndAlso Length(fwiFechaMenor.Value) > 0 Then
            If fwiFechaMayor.Value > fwiFechaMenor.Value Then
                ExpertisApp.GenerateMessage("La Fecha Hasta no puede ser más pequeña que la Fecha Desde.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                e.Cancel = True
            End If
        End If

        ' Each dropdown that holds a value outside its list cancels the query and takes focus.
        If fwiNDecl.NotInList Then
            e.Cancel = True
            Me.fwiNDecl.Focus()
            ExpertisApp.GenerateMessage("Sólo se permiten datos de la lista", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If fwiAñoDecl.NotInList Then
            e.Cancel = True
            Me.fwiAñoDecl.Focus()
            ExpertisApp.GenerateMessage("Sólo se permiten datos de la lista", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If fwiContador.NotInList Then
            e.Cancel = True
            Me.fwiContador.Focus()
            ExpertisApp.GenerateMessage("Sólo se permiten datos de la lista", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

        ' When selection matters, the current checks are saved on the server and their id kept;
        ' with nothing checked, the server checks are deleted and miGuid stays Nothing.
        miGuid = Nothing
        If fwiSeleccionado.Value <> enumBoolean.Todos Then
            If Me.Grid.CheckedRecordsCount > 0 Then
                miGuid = Me.Grid.SaveServerChecks()
            Else
                Me.Grid.DeleteServerChecks()
            End If
        End If

        e.Filter.Add("NFactura", FilterOperator.GreaterThanOrEqual, fwiFactDesde.Text, FilterType.String)
        e.Filter.Add("NFactura", FilterOperator.LessThanOrEqual, fwiFactHasta.Text, FilterType.String)
        e.Filter.Add("IDCliente", FilterOperator.Equal, fwiIdCliente.Text, FilterType.String)
        e.Filter.Add("IdEjercicio", FilterOperator.Equal, fwiEjerCont.Value, FilterType.String)
        e.Filter.Add("AñoDeclaracionIVA", FilterOperator.Equal, fwiAñoDecl.Value, FilterType.Number)
        e.Filter.Add("NDeclaracionIVA", FilterOperator.Equal, fwiNDecl.Value, FilterType.Number)
        e.Filter.Add("FechaFactura", FilterOperator.GreaterThanOrEqual, fwiFechaMayor.Value, FilterType.Date)
        e.Filter.Add("FechaFactura", FilterOperator.LessThanOrEqual, fwiFechaMenor.Value, FilterType.Date)
        e.Filter.Add("IdContador", FilterOperator.Equal, fwiContador.Value, FilterType.String)

        If fwiContabilizado.Value = enumBoolean.no Then
            e.Filter.Add("Estado", FilterOperator.Equal, 0, FilterType.Number)
        ElseIf fwiContabilizado.Value = enumBoolean.Si Then
            e.Filter.Add("Estado", FilterOperator.Equal, 1, FilterType.Number)
        End If

        ' An invoice counts as declared when NDeclaracionIVA is not null.
        If fwiDeclarado.Value = enumBoolean.no Then
            e.Filter.Add(New IsNullFilterItem("NDeclaracionIVA", True))
        ElseIf fwiDeclarado.Value = enumBoolean.Si Then
            e.Filter.Add(New IsNullFilterItem("NDeclaracionIVA", False))
        End If

        ' Unselected rows have a null IdProcess; selected rows carry the id saved above.
        If fwiSeleccionado.Value = enumBoolean.no Then
            e.Filter.Add(New IsNullFilterItem("IdProcess", True))
        ElseIf fwiSeleccionado.Value = enumBoolean.Si Then
            e.Filter.Add("IdProcess", FilterOperator.Equal, miGuid, FilterType.Guid)
        End If

    End Sub

    Private Sub CIIVAVenta_QueryExecuted(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles Me.QueryExecuted
        CalcularTotales()

        ' When Seleccionado holds 1, every returned row is checked again after the query.
        If fwiSeleccionado.Value = 1 Then
            Me.CheckAllRecords()
        End If


    End Sub

    Private Sub CIIVAVenta_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        fwiDeclarado.Value = 2
        fwiContabilizado.Value = 2
        fwiSeleccionado.Value = 2

    End Sub

    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow

        ' Rows with Estado 0 show image 0 in bold; any other state shows image 1 in normal weight.
        If e.Row.Cells("Estado").Value = 0 Then
            e.Row.Cells("Estado").ImageIndex = 0
            e.Row.RowStyle.FontBold = Janus.Windows.GridEX.TriState.True
        Else
            e.Row.Cells("Estado").ImageIndex = 1
            e.Row.RowStyle.FontBold = Janus.Windows.GridEX.TriState.False
        End If

    End Sub

    Private Sub Grid_ColumnButtonClick(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.ColumnButtonClick
        ' Opens the VAT breakdown modally for the current row's invoice; Using disposes the dialog
        ' when it closes.
        If e.Column.Key = "Ivas" Then
            Using oDialog As New frmIvas
                oDialog.FilterCriteria = New NumberFilterItem("IDFactura", FilterOperator.Equal, Me.Grid.GetValue("IDFactura"))
                oDialog.ShowDialog()
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Shared handler for both declaration dropdowns, using late-bound sender members; an empty
    ''' value is allowed and only an off-list value blocks leaving.
    ''' </summary>
    Private Sub fwiAñoDecl_fwiNDecl_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles fwiAñoDecl.Validating, fwiNDecl.Validating
        If CBool(Length(sender.Value) > 0) AndAlso sender.NotInList Then
            e.Cancel = True
            ExpertisApp.GenerateMessage("Sólo se permiten datos de la lista.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            sender.focus()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the number list limited to the chosen year, so it reflects the latest year choice.
    ''' </summary>
    Private Sub fwiNDecl_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fwiNDecl.Enter
        If Length(fwiAñoDecl.Value) > 0 Then
            LoadListasDecla(CInt(fwiAñoDecl.Value), -1)
        Else
            LoadListasDecla(-1, -1)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the year list limited to the chosen declaration number.
    ''' </summary>
    Private Sub fwiAñoDecl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiAñoDecl.Enter
        If Length(fwiNDecl.Value) > 0 Then
            LoadListasDecla(-1, CInt(fwiNDecl.Value))
        Else
            LoadListasDecla(-1, -1)
        End If
    End Sub
End Class
