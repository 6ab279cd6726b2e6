' Lists each article and warehouse with its stock valued at a chosen calculation date, and lets
' the user post a new average price for the rows they check. On load the form wires its actions,
' fills the enum lists and default filters, presets the valuation unit from a parameter, and
' captions and formats the price columns in the currency returned by Moneda.MonedaA. Each query
' passes the filter, the date and the unit to ActualizacionPrecio.CalculoStockAValorar, and the
' view name it returns becomes the grid's source. The toolbar action sends the checked rows'
' PrecioNew values with the same date to ActualizarPrecioMedio, then unchecks the rows and re-runs
' the query. Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio.ProcesoStocks
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class CIActualizacionPrecio

    ''' <summary>
    ''' The valuation unit is preset from parameter BDGUDMED only when GestionBodegas is on.
    ''' Appending String.Empty turns a DBNull value into "". TratarUDValoracion runs in every case,
    ''' so the column's visibility always matches whatever unit the control holds.
    ''' </summary>
    Private Sub LoadERPData()
        Dim oParam As New Parametro
        If oParam.GestionBodegas Then
            Dim oTable As DataTable = oParam.SelOnPrimaryKey("BDGUDMED")
            If oTable.Rows.Count > 0 Then
                Dim sValueUDValoracionHost As String = CStr(oTable.Rows(0)("Valor") & String.Empty)
                Me.AdvUDValoracion.Value = sValueUDValoracionHost
            End If
        End If
        TratarUDValoracion()
    End Sub

    Private Sub LoadToolbarActions()
        Me.FormActions.Add("Añadir nuevo Precio Medio", AddressOf AccionNuevoPrecioMedio)

    End Sub

    ''' <summary>
    ''' Three checks run in order: a date is set, at least one row is checked, and no checked row
    ''' lacks PrecioNew. The first check that fails shows its message and stops, so nothing is sent.
    ''' </summary>
    Private Sub AccionNuevoPrecioMedio()
        If Length(Me.ClbFechaCalculo.Value) > 0 Then
            If Me.Grid.CheckedRecordsCount > 0 Then
                If Not (CheckNulls()) Then
                    Dim totalLines As New List(Of DataArticuloAlmacenPrecio)
                    Dim oRow As DataRow
                    For Each oRow In Me.Grid.CheckedRecords.Rows
                        ' PrecioNew goes straight through CDbl because CheckNulls has already
                        ' rejected any checked row where it is null.
                        totalLines.Add(New DataArticuloAlmacenPrecio(CStr(oRow("IDArticulo")), CStr(oRow("IDAlmacen")), CDbl(oRow("PrecioNew"))))
                    Next
                    Dim oData As New DataActualizarPrecio(CDate(Me.ClbFechaCalculo.Value), totalLines)
                    Dim oLogProcess As LogProcess = ExpertisApp.ExecuteTask(Of DataActualizarPrecio, LogProcess)(AddressOf ActualizacionPrecio.ActualizarPrecioMedio, oData)
                    ' If the task returns Nothing, no message appears, but the rows are still
                    ' unchecked and the query re-run.
                    If Not oLogProcess Is Nothing Then
                        If Not oLogProcess.Errors Is Nothing AndAlso oLogProcess.Errors.Count > 0 Then
                            Dim oForm As New frmMostrarErrores
                            oForm.Abrir(oLogProcess.Errors, ExpertisApp.Traslate("Se han producido los siguientes errores en la actualización de precio."), False)
                        Else
                            ExpertisApp.GenerateMessage("Proceso finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                    ' Re-running the query recalculates the view, so the grid shows the state
                    ' after the update. QueryExecuting also unchecks the rows itself.
                    Me.UncheckAll.InvokeOnClick()
                    Me.ExecuteQuery.InvokeOnClick()
                Else
                    ExpertisApp.GenerateMessage("No se ha indicado el precio en todas las lineas seleccionadas.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            Else
                ExpertisApp.GenerateMessage("No se han seleccionado registros.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            ExpertisApp.GenerateMessage("No se han indicado una fecha.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' The Count is implicitly converted to Boolean, so any non-zero count gives True. For example,
    ''' three checked rows with one null PrecioNew give a count of 1, which is True, and the caller
    ''' shows its warning. A count of 0 gives False.
    ''' </summary>
    Private Function CheckNulls() As Boolean
        Return (From c In Me.Grid.CheckedRecords.AsEnumerable Where c.IsNull("PrecioNew")).Count
    End Function

    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Abrir Artículo", AddressOf AbrirMantenimientoArticulo, ExpertisApp.GetIcon("xArticulos.ico", Nothing))
        Me.Grid.Actions.Add("Consultar movimientos", AddressOf AbrirConsultaMovimientos, ExpertisApp.GetIcon("xConsultaMovim.ico", Nothing))
    End Sub

    ''' <summary>
    ''' An already open CONSMOV form is closed first, so the new one opens with the keys of the
    ''' current row's article and warehouse.
    ''' </summary>
    Private Sub AbrirConsultaMovimientos()
        Dim htKeys As New Hashtable
        htKeys("IDArticulo") = Grid.Value("IDArticulo")
        htKeys("IDAlmacen") = Grid.Value("IDAlmacen")
        If ExpertisApp.IsFormOpen("CONSMOV") Then
            ExpertisApp.CloseForm("CONSMOV")
        End If
        ExpertisApp.OpenForm("CONSMOV", Nothing, htKeys)
    End Sub

    Private Sub AbrirMantenimientoArticulo()
        ExpertisApp.OpenForm("MARTICULO", New StringFilterItem("IDArticulo", CType(Grid.GetValue("IDArticulo"), String)))
    End Sub

    ''' <summary>
    ''' The currency comes from the MonedaA task, called with Nothing as its date argument. Price
    ''' columns use NDecimalesPrecio, and the Importe columns use NDecimalesImporte. Each caption
    ''' ends with the currency abbreviation in brackets.
    ''' </summary>
    Private Sub FormatColumns()
        Dim oMoneda As MonedaInfo = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, Nothing)
        Me.Grid.Columns("Precio").Caption = "Precio (" & oMoneda.Abreviatura & ")"
        Me.Grid.Columns("PrecioMedio").Caption = "Precio Medio (" & oMoneda.Abreviatura & ")"
        Me.Grid.Columns("PrecioEstandar").Caption = "Precio Std.(" & oMoneda.Abreviatura & ")"
        Me.Grid.Columns("PrecioUltimaCompra").Caption = "Precio Ult. Compra (" & oMoneda.Abreviatura & ")"
        Me.Grid.Columns("FifoF").Caption = "Precio FIFO Fecha (" & oMoneda.Abreviatura & ")"
        Me.Grid.Columns("FifoFD").Caption = "Precio FIFO Fecha Doc.(" & oMoneda.Abreviatura & ")"

        Me.Grid.Columns("ImportePrecio").Caption = "Importe(" & oMoneda.Abreviatura & ")"
        Me.Grid.Columns("ImportePrecioEstandar").Caption = "Imp. Precio Std. (" & oMoneda.Abreviatura & ")"
        Me.Grid.Columns("ImportePrecioUltimaCompra").Caption = "Imp. Precio Ult. Compra (" & oMoneda.Abreviatura & ")"
        Me.Grid.Columns("ImportePrecioMedio").Caption = "Imp. Precio Medio (" & oMoneda.Abreviatura & ")"
        Me.Grid.Columns("ImporteFifoF").Caption = "Imp. FIFO Fecha (" & oMoneda.Abreviatura & ")"
        Me.Grid.Columns("ImporteFifoFD").Caption = "Imp. FIFO Fecha Doc (" & oMoneda.Abreviatura & ")"

        Me.Grid.Columns("Precio").FormatString = General.FormatStringGenerator(oMoneda.NDecimalesPrecio)
        Me.Grid.Columns("PrecioMedio").FormatString = General.FormatStringGenerator(oMoneda.NDecimalesPrecio)
        Me.Grid.Columns("PrecioEstandar").FormatString = General.FormatStringGenerator(oMoneda.NDecimalesPrecio)
        Me.Grid.Columns("PrecioUltimaCompra").FormatString = General.FormatStringGenerator(oMoneda.NDecimalesPrecio)
        Me.Grid.Columns("FifoF").FormatString = General.FormatStringGenerator(oMoneda.NDecimalesPrecio)
        Me.Grid.Columns("FifoFD").FormatString = General.FormatStringGenerator(oMoneda.NDecimalesPrecio)

        Me.Grid.Columns("ImportePrecio").FormatString = General.FormatStringGenerator(oMoneda.NDecimalesImporte)
        Me.Grid.Columns("ImportePrecioEstandar").FormatString = General.FormatStringGenerator(oMoneda.NDecimalesImporte)
        Me.Grid.Columns("ImportePrecioUltimaCompra").FormatString = General.FormatStringGenerator(oMoneda.NDecimalesImporte)
        Me.Grid.Columns("ImportePrecioMedio").FormatString = General.FormatStringGenerator(oMoneda.NDecimalesImporte)
        Me.Grid.Columns("ImporteFifoF").FormatString = General.FormatStringGenerator(oMoneda.NDecimalesImporte)
        Me.Grid.Columns("ImporteFifoFD").FormatString = General.FormatStringGenerator(oMoneda.NDecimalesImporte)
    End Sub

    ''' <summary>
    ''' The filter combos and the grid's value lists are filled from the same enums, so a filter
    ''' value and the grid's displayed text always match.
    ''' </summary>
    Private Sub LoadEnums()
        Me.cboActivo.DataSource = New EnumData(GetType(enumBoolean).Name)
        Me.cboCriterioValoracion.DataSource = New EnumData(GetType(enumtaValoracion).Name)

        EnumData.PopulateValueList(GetType(enumBoolean).Name, Me.Grid.Columns("Activo"))
        EnumData.PopulateValueList(GetType(enumtaValoracion).Name, Me.Grid.Columns("CriterioValoracion"))
    End Sub

    ''' <summary>
    ''' Sets the defaults: an empty stock range, Activo set to True, and criterion PrecioEstandar.
    ''' It runs on load and again whenever the user clears the filter.
    ''' </summary>
    Private Sub LoadInitFilterCriteria()
        Me.NtbStockMayor.Value = Nothing
        Me.NtbStockMenor.Value = Nothing

        Me.cboActivo.Value = enumBoolean.True
        Me.cboCriterioValoracion.Value = enumtaValoracion.PrecioEstandar
    End Sub

    ''' <summary>
    ''' The unit stock column is shown only when a unit is chosen, and its caption is then the
    ''' unit's DescUdMedida. With no unit, the column is hidden and given a generic translated
    ''' caption.
    ''' </summary>
    Private Sub TratarUDValoracion()
        If Length(Me.AdvUDValoracion.Value) = 0 Then
            Me.Grid.Columns("StockAFechaUdValoracion").Visible = False
            Me.Grid.Columns("StockAFechaUdValoracion").Caption = ExpertisApp.Traslate("Stock Ud. Valoración")
        Else
            Me.Grid.Columns("StockAFechaUdValoracion").Visible = True
            Me.Grid.Columns("StockAFechaUdValoracion").Caption = Me.AdvUDValoracion.SelectedRow("DescUdMedida") & String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Nothing runs in the designer. Enums and default filters are set before LoadERPData, and
    ''' FormatColumns runs last, after the grid actions are registered.
    ''' </summary>
    Private Sub ValoracionEnFecha_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DesignMode Then
            LoadToolbarActions()

            LoadGridActions()
            LoadEnums()
            LoadInitFilterCriteria()
            LoadERPData()

            FormatColumns()
        End If
    End Sub

    ''' <summary>
    ''' Checked rows are cleared first because the row set is about to be rebuilt. Without a date
    ''' the query is cancelled and a warning is shown.
    ''' </summary>
    Private Sub ValoracionEnFechaAlmacen_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        Me.UncheckAll.InvokeOnClick()

        If Length(Me.ClbFechaCalculo.Value) > 0 Then
            e.Filter.Add("IDArticulo", FilterOperator.Equal, Me.AdvArticulo.Value, FilterType.String)
            e.Filter.Add("IDAlmacen", FilterOperator.Equal, Me.AdvAlmacen.Value, FilterType.String)
            e.Filter.Add("IDTipo", FilterOperator.Equal, Me.AdvTipo.Value, FilterType.String)
            e.Filter.Add("IDFamilia", FilterOperator.Equal, Me.AdvFamilia.Value, FilterType.String)

            ' NtbStockMayor is the lower bound and NtbStockMenor the upper bound, both on the
            ' accumulated stock (Acumulado).
            e.Filter.Add("Acumulado", FilterOperator.GreaterThanOrEqual, Me.NtbStockMayor.Value)
            e.Filter.Add("Acumulado", FilterOperator.LessThanOrEqual, Me.NtbStockMenor.Value)

            If Me.cboActivo.SelectedIndex <> -1 Then
                If Me.cboActivo.Value <> enumBoolean.Todos Then
                    e.Filter.Add("Activo", FilterOperator.Equal, Me.cboActivo.Value, FilterType.BooleanExact)
                End If
            End If

            If Me.cboCriterioValoracion.SelectedIndex <> -1 Then
                e.Filter.Add("CriterioValoracion", FilterOperator.Equal, Me.cboCriterioValoracion.Value)
            End If

            e.Filter.Add("IDEstado", FilterOperator.Equal, Me.cboEstado.Value)

            ' An empty unit is passed as "". The inner filter goes to the calculation together
            ' with the date, and the returned string is used as the grid's ViewName.
            Dim oData As New DataCalculoValoracionEnFechaAlmacen(CDate(Me.ClbFechaCalculo.Value), CStr(Me.AdvUDValoracion.Value & String.Empty), e.Filter.InnerFilter)
            Me.Grid.ViewName = ExpertisApp.ExecuteTask(Of DataCalculoValoracionEnFechaAlmacen, String)(AddressOf ActualizacionPrecio.CalculoStockAValorar, oData)
        Else
            e.Cancel = True
            ExpertisApp.GenerateMessage("Debe seleccionar una fecha de cálculo para mostrar.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub ValoracionEnFechaAlmacen_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        LoadInitFilterCriteria()
    End Sub

    ''' <summary>
    ''' Dates after today are rejected, while today itself is accepted. Setting e.Cancel keeps the
    ''' focus on the date control until the user enters a valid date.
    ''' </summary>
    Private Sub ClbFechaCalculo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ClbFechaCalculo.Validating
        If Length(Me.ClbFechaCalculo.Value) > 0 Then
            If Me.ClbFechaCalculo.Value > Now.Today.Date Then
                e.Cancel = True
                ExpertisApp.GenerateMessage("No se puede seleccionar una fecha posterior al día de hoy.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Records whose Acumulado is zero or negative get the fmtSinStock style, which flags the same
    ''' rows that Grid_CheckingRecord refuses to check.
    ''' </summary>
    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        If e.Row.RowType = Janus.Windows.GridEX.RowType.Record AndAlso e.Row.Cells("Acumulado").Value <= 0 Then
            e.Row.RowStyle = Me.Grid.FormatStyles("fmtSinStock")
        End If
    End Sub

    ''' <summary>
    ''' Only checking is blocked; unchecking is always allowed. For example, a row with Acumulado 0
    ''' cannot be checked, while one with 5 can, so rows without stock never reach the price update.
    ''' </summary>
    Private Sub Grid_CheckingRecord(ByVal sender As Object, ByVal e As Engine.UI.CheckingEventArgs) Handles Grid.CheckingRecord
        If e.CheckState = Engine.UI.CheckStates.Checked Then
            e.Cancel = e.row.cells("Acumulado").Value <= 0
        End If
    End Sub

    ''' <summary>
    ''' Both selecting a unit and validating the control refresh the unit column, so clearing the
    ''' text by hand also hides it.
    ''' </summary>
    Private Sub AdvUDValoracion_SelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvUDValoracion.SelectionChanged
        TratarUDValoracion()
    End Sub

    Private Sub AdvUDValoracion_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvUDValoracion.Validated
        TratarUDValoracion()
    End Sub

    ''' <summary>
    ''' Changing the type clears the family, because the family search is restricted to the selected
    ''' type.
    ''' </summary>
    Private Sub AdvTipo_SelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvTipo.SelectionChanged
        If Length(Me.AdvFamilia.Value) > 0 Then
            Me.AdvFamilia.Value = Nothing
        End If
    End Sub

    ''' <summary>
    ''' ForcePredefinedFilter is always set. With no type chosen, no IDTipo clause is added and
    ''' every family is offered.
    ''' </summary>
    Private Sub AdvFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles AdvFamilia.SetPredefinedFilter
        If Length(Me.AdvTipo.Value) > 0 Then
            e.Filter.Add("IDTipo", FilterOperator.Equal, Me.AdvTipo.Value, FilterType.String)
        End If

        e.ForcePredefinedFilter = True
    End Sub

End Class
