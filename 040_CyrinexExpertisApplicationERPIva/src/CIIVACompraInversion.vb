' Lets the user query invoices by supplier for VAT purposes, filtering by invoice number range,
' supplier, dates, declaration year and number, VAT type, counter, fiscal year, expense type,
' posting state and declared state. On load it fills the combos and defaults, caches the
' currency's decimals and description, and builds the declaration-year and declaration-number
' lists from cached VAT data. Entering either of those combos rebuilds both lists so that each
' narrows to the other's current choice. QueryExecuting checks the criteria and turns them into
' the grid filter, and QueryExecuted sums the VAT columns. Printing replaces the standard export
' with a dialog-driven report whose filter Filtro rebuilds from the same controls.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Janus.Windows.GridEX

Public Class CIIVACompraInversion

    Inherits CIMnto

    ''' <summary>
    ''' Decimal places read from the currency's NDecimalesImp in LoadForm; Grid_LoadingRow rounds
    ''' amounts with it and the report receives it as the NDecimales formula.
    ''' </summary>
    Private MIntDec As Integer
    Private MStrDescMoneda As String
    ''' <summary>
    ''' Cache of VAT declaration data used to build the declaration combos. LoadListasDecla fetches
    ''' it only while it is Nothing or has no rows, so later combo refreshes reuse it instead of
    ''' querying again.
    ''' </summary>
    Private MDtFactDecla As DataTable
    ''' <summary>
    ''' Shared style applied by Grid_FormattingRow to every row whose Estado is not 0.
    ''' </summary>
    Private StyleBolded As New GridEXFormatStyle With {.FontBold = Janus.Windows.GridEX.TriState.True}

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

    Private Sub LoadEnums()
        fwiContabilizado.DataSource = EnumData.EnumView("enumBoolean")
        fwiDeclarado.DataSource = EnumData.EnumView("enumBoolean")
        ' The counter list only offers counters whose Entidad is FacturaCompraCabecera.
        fwiContador.DataSource = New EntidadContador().Filter(New FilterItem("Entidad", FilterOperator.Equal, "FacturaCompraCabecera"))
    End Sub

    Private Sub LoadForm()
        Dim dtMoneda As DataTable

        fwiGasto.DataSource = EnumData.EnumView("enumTipoGasto")
        ' Start-up defaults: Estado = 1 only, undeclared only (NDeclaracionIVA null), and expense
        ' type 4, which matches no Case in the filter builders, so no type condition is added.
        fwiContabilizado.Value = 1
        fwiDeclarado.Value = 0
        fwiGasto.Value = 4
        fwiGasto.Text = "Todo"

        fwiTotalIVAISP.Value = 0
        fwiTotalIVA.Value = 0
        fwiTotalIVAIntrastat.Value = 0

        ' The currency result must have at least one row, because the next two lines read row 0
        ' directly.
        dtMoneda = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Moneda.ObtenerMonedaA, New Object)
        MIntDec = CType(dtMoneda.Rows(0).Item("NDecimalesImp"), Integer)
        MStrDescMoneda = CType(dtMoneda.Rows(0).Item("DescMoneda"), String)

        ' Without accounting enabled, the posted filter is relabelled and the fiscal-year filter
        ' is hidden.
        If Not (New Parametro).Contabilidad Then
            lblfwiContabilizado.Text = "Bloqueado"
            fwiEjerCont.Visible = False
            lblfwiEjerCont.Visible = False
        End If
    End Sub

    Private Sub LoadGridActions()
        Grid.Actions.Add("Ver Factura", AddressOf VerFactura)
    End Sub

    Private Sub VerFactura()
        ' Does nothing when the current row has no IDFactura, for example when no row is selected.
        If (Length(Grid.GetValue("IDFactura")) > 0) Then
            ExpertisApp.OpenForm("MFACC", New FilterItem("IDFactura", FilterOperator.Equal, Grid.GetValue("IDFactura")))
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds both declaration combos from MDtFactDecla. A value of -1 means no restriction.
    ''' Otherwise, numbers are kept only from rows of the given year, and years only from rows with
    ''' the given number. Example with rows (2023,1), (2023,2), (2024,1) and IntAñoDecla=2023:
    ''' numbers 1 and 2, years 2023 and 2024.
    ''' </summary>
    Private Sub LoadListasDecla(ByVal IntAñoDecla As Integer, ByVal IntNDecla As Integer)
        Dim TblNumDeclas, TblAñosDeclas As DataTable
        Dim Row, NewRowNumDecla, NewRowAñoDecla As DataRow

        If (MDtFactDecla Is Nothing OrElse MDtFactDecla.Rows.Count = 0) Then
            MDtFactDecla = CType(New FacturaVentaCabecera, FacturaVentaCabecera).ObtenerDatosIVAVenta()
        End If

        'Creando lista con numeros de declaración
        TblNumDeclas = New DataTable
        TblNumDeclas.Columns.Add("Número", GetType(Int32))
        ' The primary key lets Rows.Contains reject repeats, so each number appears once in the
        ' combo.
        TblNumDeclas.PrimaryKey = New DataColumn() {TblNumDeclas.Columns(0)}

        'Creando lista con años de declaraciones
        TblAñosDeclas = New DataTable
        TblAñosDeclas.Columns.Add("Año", GetType(Int32))
        TblAñosDeclas.PrimaryKey = New DataColumn() {TblAñosDeclas.Columns(0)}

        For Each Row In MDtFactDecla.Select()

            'Agregar Num. Declaracion
            If Row("NDeclaracionIVA") IsNot DBNull.Value AndAlso Not TblNumDeclas.Rows.Contains(Row("NDeclaracionIVA")) Then
                ' A row with a null year never matches a specific year, because Length fails first
                ' and the year is not compared.
                If IntAñoDecla = -1 OrElse (Length(Row("AñoDeclaracionIVA")) > 0 AndAlso (IntAñoDecla = Row("AñoDeclaracionIVA"))) Then
                    NewRowNumDecla = TblNumDeclas.NewRow()
                    NewRowNumDecla(0) = Row("NDeclaracionIVA")
                    TblNumDeclas.Rows.Add(NewRowNumDecla)
                End If
            End If

            'Agregar Año Declaracion
            If Row("AñoDeclaracionIVA") IsNot DBNull.Value AndAlso Not TblAñosDeclas.Rows.Contains(Row("AñoDeclaracionIVA")) Then
                If IntNDecla = -1 OrElse (Length(Row("NDeclaracionIVA")) > 0 AndAlso (IntNDecla = Row("NDeclaracionIVA"))) Then
                    NewRowAñoDecla = TblAñosDeclas.NewRow()
                    NewRowAñoDecla(0) = Row("AñoDeclaracionIVA")
                    TblAñosDeclas.Rows.Add(NewRowAñoDecla)
                End If
            End If

        Next

        'Cargando los datos de las dos nuevas tablas en los Combos
        TblNumDeclas.DefaultView.Sort = "Número"
        Me.fwiNDecl.DataSource = TblNumDeclas.DefaultView
        CType(Me.fwiNDecl.DropDownList, Janus.Windows.GridEX.GridEX).RetrieveStructure()

        TblAñosDeclas.DefaultView.Sort = "Año"
        Me.fwiAñoDecl.DataSource = TblAñosDeclas.DefaultView
        CType(Me.fwiAñoDecl.DropDownList, Janus.Windows.GridEX.GridEX).RetrieveStructure()
    End Sub

    ''' <summary>
    ''' Builds the same criteria as QueryExecuting, but only for non-empty fields. It is used for
    ''' the printed report, so the report follows the values currently on screen.
    ''' </summary>
    Private Function Filtro() As Filter
        Dim Fil As New Filter(FilterUnionOperator.And)

        If (Length(fwiFactDesde.Text) > 0) Then Fil.Add("NFactura", FilterOperator.GreaterThanOrEqual, fwiFactDesde.Text)
        If (Length(fwiFactHasta.Text) > 0) Then Fil.Add("NFactura", FilterOperator.LessThanOrEqual, fwiFactHasta.Text)
        If Length(fwiIdProveedor.Text) > 0 Then Fil.Add("IDProveedor", FilterOperator.Equal, fwiIdProveedor.Text)
        If (Length(fwiFechaMayor.Value) > 0) Then Fil.Add("FechaFactura", FilterOperator.GreaterThanOrEqual, fwiFechaMayor.Value)
        If (Length(fwiFechaMenor.Value) > 0) Then Fil.Add("FechaFactura", FilterOperator.LessThanOrEqual, fwiFechaMenor.Value)
        If (Length(fwiAñoDecl.Value) > 0) Then Fil.Add("AñoDeclaracionIVA", FilterOperator.Equal, fwiAñoDecl.Value)
        If (Length(fwiNDecl.Value) > 0) Then Fil.Add("NDeclaracionIVA", FilterOperator.Equal, fwiNDecl.Value)
        If (Length(fwiIdTipoIva.Value) > 0) Then Fil.Add("IdTipoIVA", FilterOperator.Equal, fwiIdTipoIva.Value)
        ' Emptiness is tested on the displayed text, but the stored Value is what gets filtered.
        If (Length(fwiContador.Text) > 0) Then Fil.Add("IdContador", FilterOperator.Equal, fwiContador.Value)
        If (Length(fwiEjerCont.Text) > 0) Then Fil.Add("IdEjercicio", FilterOperator.Equal, fwiEjerCont.Value)


        Select Case CType(fwiGasto.Value, Integer)
            Case 1 'Compra
                Fil.Add("Compra", FilterOperator.Equal, True)
                Fil.Add("Venta", FilterOperator.Equal, False)
                Fil.Add("Gasto", FilterOperator.Equal, False)
                Fil.Add("Inversion", FilterOperator.Equal, False)
            Case 0 'Gasto
                Fil.Add("Compra", FilterOperator.Equal, False)
                Fil.Add("Venta", FilterOperator.Equal, False)
                Fil.Add("Gasto", FilterOperator.Equal, True)
                Fil.Add("Inversion", FilterOperator.Equal, False)
            Case 3 'Inversion
                Fil.Add("Compra", FilterOperator.Equal, False)
                Fil.Add("Venta", FilterOperator.Equal, False)
                Fil.Add("Gasto", FilterOperator.Equal, False)
                Fil.Add("Inversion", FilterOperator.Equal, True)
        End Select

        ' Any value other than 0 or 1 (FilterCleared sets 2) adds no Estado condition. The same
        ' applies to the declared filter below.
        If (fwiContabilizado.Value = 0) Then
            Fil.Add("Estado", FilterOperator.Equal, 0) 'No contabilizado
        ElseIf (fwiContabilizado.Value = 1) Then
            Fil.Add("Estado", FilterOperator.Equal, 1) 'Contabilizado
        End If


        If (fwiDeclarado.Value = 0) Then
            Fil.Add(New IsNullFilterItem("NDeclaracionIVA", True))
        ElseIf (fwiDeclarado.Value = 1) Then
            Fil.Add(New IsNullFilterItem("NDeclaracionIVA", False))
        End If

        Return Fil

    End Function

    Private Sub ImprimirInforme()

        Try
            Dim Dialogo As New frmInforme
            Dim Resultado As DialogResult
            Dim Informe As Report
            ' The inner Try guarantees the dialog is disposed. The outer Catch shows any error
            ' from building or opening the report as a message box.
            Try

            Dialogo.Lineas = True
            Dialogo.Intracom = False

            Dialogo.FormOrigen = frmInforme.FormularioOrigen.IVACompraLineas

            Resultado = Dialogo.ShowDialog()

            ' Cancelling the dialog prints nothing.
            If (Resultado = DialogResult.OK) Then
                Dim fil As Filter
                If (Dialogo.TipoInfIVA = frmInforme.TipoInformeIVA.Lista) Then
                    Informe = New Report("IVACLT")
                    ' The report receives the cached decimals and currency description, plus
                    ' whichever date limits are filled in.
                    Informe.Formulas("NDecimales").Text = CStr(MIntDec)
                    Informe.Formulas("DescMoneda").Text = MStrDescMoneda
                    If Length(fwiFechaMayor.Value) > 0 Then
                        Informe.Formulas("FechaDesde").Text = CStr(fwiFechaMayor.Value)
                    End If
                    If Length(fwiFechaMenor.Value) > 0 Then
                        Informe.Formulas("FechaHasta").Text = CStr(fwiFechaMenor.Value)
                    End If
                    Informe.Formulas("Titulo").Text = UCase(Dialogo.CaptionInforme)
                    Informe.Formulas("Resumen").Text = CStr(Dialogo.Resumen)
                ElseIf Dialogo.TipoInfIVA = frmInforme.TipoInformeIVA.Libros Then
                End If
                fil = Me.Filtro()
                ' A VAT type chosen in the dialog is added on top of the on-screen criteria.
                If Dialogo.TipoIVA <> String.Empty Then
                    fil.Add("IdTipoIVA", FilterOperator.Equal, Dialogo.TipoIVA, FilterType.String)
                End If
                Informe.Filter.Add(fil)
                ExpertisApp.OpenReport(Informe)
            End If
            Finally
                Dialogo.Dispose()
            End Try

        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try

    End Sub

    Private Sub CIIVACompraInversion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadEnums()
        LoadForm()
        LoadGridActions()
        ' Must run after LoadForm and LoadEnums. -1, -1 loads every declaration year and number.
        LoadListasDecla(-1, -1)
    End Sub

    ''' <summary>
    ''' The checks run in order and the first failure cancels the query and exits, so only one
    ''' message is shown per attempt.
    ''' </summary>
    Private Sub CIIVACompraInversion_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        If fwiNDecl.NotInList Then
            e.Cancel = True
            fwiNDecl.Focus()
            ExpertisApp.GenerateMessage("Sólo se permiten datos de la lista", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If fwiAñoDecl.NotInList Then
            e.Cancel = True
            fwiAñoDecl.Focus()
            ExpertisApp.GenerateMessage("Sólo se permiten datos de la lista", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Example: Desde 10/03 and Hasta 01/03 cancels the query. If either date is empty, the
        ' range check is skipped.
        If (Length(fwiFechaMayor.Value) > 0 AndAlso Length(fwiFechaMenor.Value) <> 0) AndAlso fwiFechaMayor.Value > fwiFechaMenor.Value Then
            ExpertisApp.GenerateMessage("La Fecha Hasta no puede ser más pequeña que la Fecha Desde.", MessageBoxButtons.OK, MessageBoxIcon.Stop)
            e.Cancel = True
            Exit Sub
        End If

        e.Filter.Add("NFactura", FilterOperator.GreaterThanOrEqual, fwiFactDesde.Text, FilterType.String)
        e.Filter.Add("NFactura", FilterOperator.LessThanOrEqual, fwiFactHasta.Text, FilterType.String)
        e.Filter.Add("IDProveedor", FilterOperator.Equal, fwiIdProveedor.Text, FilterType.String)
        If (Length(fwiFechaMayor.Value) > 0) Then e.Filter.Add("FechaFactura", FilterOperator.GreaterThanOrEqual, fwiFechaMayor.Value, FilterType.General)
        If (Length(fwiFechaMenor.Value) > 0) Then e.Filter.Add("FechaFactura", FilterOperator.LessThanOrEqual, fwiFechaMenor.Value, FilterType.General)
        e.Filter.Add("AñoDeclaracionIVA", FilterOperator.Equal, fwiAñoDecl.Value, FilterType.Numeric)
        e.Filter.Add("NDeclaracionIVA", FilterOperator.Equal, fwiNDecl.Value, FilterType.Numeric)
        e.Filter.Add("IdTipoIVA", FilterOperator.Equal, fwiIdTipoIva.Value, FilterType.String)
        e.Filter.Add("IdContador", FilterOperator.Equal, fwiContador.Value, FilterType.String)
        e.Filter.Add("IdEjercicio", FilterOperator.Equal, fwiEjerCont.Value, FilterType.String)

        Select Case CType(fwiGasto.Value, Integer)
            Case 1 'Compra
                e.Filter.Add("Compra", FilterOperator.Equal, True, FilterType.Boolean)
                e.Filter.Add("Venta", FilterOperator.Equal, False, FilterType.Boolean)
                e.Filter.Add("Gasto", FilterOperator.Equal, False, FilterType.Boolean)
                e.Filter.Add("Inversion", FilterOperator.Equal, False, FilterType.Boolean)
            Case 0 'Gasto
                e.Filter.Add("Compra", FilterOperator.Equal, False, FilterType.Boolean)
                e.Filter.Add("Venta", FilterOperator.Equal, False, FilterType.Boolean)
                e.Filter.Add("Gasto", FilterOperator.Equal, True, FilterType.Boolean)
                e.Filter.Add("Inversion", FilterOperator.Equal, False, FilterType.Boolean)
            Case 3 'Inversion
                e.Filter.Add("Compra", FilterOperator.Equal, False, FilterType.Boolean)
                e.Filter.Add("Venta", FilterOperator.Equal, False, FilterType.Boolean)
                e.Filter.Add("Gasto", FilterOperator.Equal, False, FilterType.Boolean)
                e.Filter.Add("Inversion", FilterOperator.Equal, True, FilterType.Boolean)
        End Select

        If (fwiContabilizado.Value = 0) Then
            e.Filter.Add(New NumberFilterItem("Estado", FilterOperator.Equal, 0)) 'No contabilizado
        ElseIf (fwiContabilizado.Value = 1) Then
            e.Filter.Add(New NumberFilterItem("Estado", FilterOperator.Equal, 1)) 'Contabilizado
        End If

        If (fwiDeclarado.Value = 0) Then
            e.Filter.Add(New IsNullFilterItem("NDeclaracionIVA", True))
        ElseIf (fwiDeclarado.Value = 1) Then
            e.Filter.Add(New IsNullFilterItem("NDeclaracionIVA", False))
        End If

    End Sub

    Private Sub CIIVACompraInversion_QueryExecuted(ByVal sender As Object, ByRef e As QueryExecutedEventArgs) Handles MyBase.QueryExecuted
        ' Totals are sums over the grid's loaded rows for the IVA, ISP and Intrastat columns. They
        ' are recomputed after every query.
        fwiTotalIVA.Text = CStr(Grid.GetTotal(Grid.Columns("ImpIvaA"), AggregateFunction.Sum))
        fwiTotalIVAISP.Text = CStr(Grid.GetTotal(Grid.Columns("ImpISPA"), AggregateFunction.Sum))
        fwiTotalIVAIntrastat.Text = CStr(Grid.GetTotal(Grid.Columns("ImpIntrastatA"), AggregateFunction.Sum))
    End Sub

    Private Sub CIIVACompraInversion_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        fwiGasto.Value = 4
        fwiGasto.Text = "Todo"
        fwiDeclarado.Value = 2
        fwiContabilizado.Value = 2
    End Sub

    Private Sub CIIVACompraLineas_SetReportExportOptions(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportExportOptionsEventArgs) Handles MyBase.SetReportExportOptions
        ' Cancels the engine's own export and prints through ImprimirInforme instead.
        e.Cancel = True
        ImprimirInforme()
    End Sub

    Private Sub Grid_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.ColumnButtonClick
        ' Option Compare Text makes this key comparison case-insensitive.
        If e.Column.Key = "Ivas" Then
            Dim FTmp As frmIvas
            ' Opens the VAT breakdown modally for the current row's invoice. The form is disposed
            ' once it closes.
            FTmp = New frmIvas(True)
            FTmp.FilterCriteria = New NumberFilterItem("IDFactura", FilterOperator.Equal, Grid.GetValue("IDFactura"))
            FTmp.ShowDialog()
            FTmp.Dispose()
        End If
    End Sub

    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As RowLoadEventArgs) Handles Grid.FormattingRow
        ' Estado 0 gets image 0. Any other value gets image 1 and bold text.
        If (e.Row.Cells("Estado").Value = 0) Then 'No contabilizado
            e.Row.Cells("Estado").ImageIndex = 0
        Else
            e.Row.Cells("Estado").ImageIndex = 1
            e.Row.RowStyle = StyleBolded
        End If
    End Sub

    Private Sub Grid_LoadingRow(ByVal sender As Object, ByVal e As RowLoadEventArgs) Handles Grid.LoadingRow
        ' Rounds each row's amounts as it loads, using the currency decimals from LoadForm.
        e.Row.Cells("ImpIVAA").Value = xRound(e.Row.Cells("ImpIVAA").Value, MIntDec)
        e.Row.Cells("TotalA").Value = xRound(e.Row.Cells("TotalA").Value, MIntDec)
    End Sub

    Private Sub fwiNDecl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiNDecl.Enter
        ' If a year is chosen, the number list keeps only numbers declared in that year. The year
        ' list is rebuilt unrestricted at the same time.
        If Length(Me.fwiAñoDecl.Value) > 0 Then
            'Cargar Num de Decla filtrando por Año Decla
            LoadListasDecla(Me.fwiAñoDecl.Value, -1)
        Else
            'Volver a Cargar Todas las listas
            LoadListasDecla(-1, -1)
        End If
    End Sub

    Private Sub fwiAñoDecl_fwiNDecl_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles fwiAñoDecl.Validating, fwiNDecl.Validating
        ' Shared by both declaration combos through late-bound access to sender. An empty value is
        ' allowed, and only typed text missing from the list blocks leaving the field.
        If (Length(sender.Value) > 0) AndAlso sender.NotInList Then
            e.Cancel = True
            ExpertisApp.GenerateMessage("Sólo se permiten datos de la lista.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            sender.focus()
        End If
    End Sub

    Private Sub fwiAñoDecl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiAñoDecl.Enter
        ' Mirrors fwiNDecl_Enter: a chosen number limits the year list to years that have that
        ' number.
        If Length(Me.fwiNDecl.Value) > 0 Then
            'Cargar Año Decla filtrando por Numero de declaracion
            LoadListasDecla(-1, Me.fwiNDecl.Value)
        Else
            'Volver a Cargar Todas las listas
            LoadListasDecla(-1, -1)
        End If
    End Sub

End Class
