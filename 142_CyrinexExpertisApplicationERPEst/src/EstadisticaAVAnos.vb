' Runs a yearly statistic over tbAlbaranVentaLinea rows, split into one column per month, and
' shows it in a grid or a printed report. Before each query, the type chosen in cboTipo is looked
' up to get SQL fragments for ID, description, GROUP BY and ORDER BY. These fragments, the field
' to total and the filter controls go into a DataEstadisticaCantidadesMeses, which is run through
' ObtenerEstadisticaCantidadesMeses. After the query the month column sums are copied into the
' total boxes. The EAVAD report instead joins two groupings, mAgrupacion1 and mAgrupacion2, into
' one two-level query.
Option Compare Text
Imports Cyrinex.Expertis.Business.Negocio.AlbaranVentaCabecera
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General

''' <summary>
''' Maintenance form built on CIMnto, whose Load, QueryExecuting, QueryExecuted, FilterCleared and
''' SetReportDesignObjects events drive everything below. Option Compare Text makes every string
''' comparison here case-insensitive, including the alias check and the Select Case on cboTipo.
''' </summary>
Public Class EstadisticaAVAnos
    Inherits CIMnto

    Public Sub New()
        InitializeComponent()
    End Sub

    Private dtDatos As DataTable

#Region " CODIGO MANUAL "

    ''' <summary>
    ''' The DesignMode guard keeps the designer from running ExecuteTask calls. Order matters:
    ''' RellenarComboTipo fills dtTiposInformes before LoadValores reads its first row, and
    ''' LoadEnums binds the enumBoolean lists before LoadDiseño selects NoDefinido in them.
    ''' </summary>
    Private Sub EstadisticaAVAños_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DesignMode Then
            CommonMembers.RellenarComboAños(cbxAño)

            Me.RellenarComboTipo()
            Me.LoadEnums()
            Me.LoadDiseño()
            Me.LoadValores()
        End If
    End Sub

    ''' <summary>
    ''' All four tri-state filters share the enumBoolean list. A value of NoDefinido means the
    ''' filter is not added to the query filter or to the report formulas.
    ''' </summary>
    Private Sub LoadEnums()
        Me.cbxExtranjero.DataSource = EnumData.EnumView("enumBoolean")
        Me.cbxCEE.DataSource = EnumData.EnumView("enumBoolean")
        Me.cbxFacturable.DataSource = EnumData.EnumView("enumBoolean")
        Me.cbxEmpresaGrupo.DataSource = EnumData.EnumView("enumBoolean")
    End Sub

    ''' <summary>
    ''' Defaults are net amount in currency A, every tri-state filter undefined, and the current
    ''' year. The FSNegrita style is put on every second month column, starting with January, and on
    ''' the line total.
    ''' </summary>
    Private Sub LoadDiseño()
        optMonedaA.Checked = True
        optMonedaB.Checked = False
        optImporte.Checked = True
        optCantidad.Checked = False
        optImporteBruto.Checked = False
        Me.cbxExtranjero.Value = enumBoolean.NoDefinido
        Me.cbxCEE.Value = enumBoolean.NoDefinido
        Me.cbxFacturable.Value = enumBoolean.NoDefinido
        Me.cbxAño.Value = Date.Today.Year
        Me.cbxEmpresaGrupo.Value = enumBoolean.NoDefinido

        Me.Grid.Columns("SEnero").CellStyle = Me.Grid.FormatStyles("FSNegrita")
        Me.Grid.Columns("SMarzo").CellStyle = Me.Grid.FormatStyles("FSNegrita")
        Me.Grid.Columns("SMayo").CellStyle = Me.Grid.FormatStyles("FSNegrita")
        Me.Grid.Columns("SJulio").CellStyle = Me.Grid.FormatStyles("FSNegrita")
        Me.Grid.Columns("SSeptiembre").CellStyle = Me.Grid.FormatStyles("FSNegrita")
        Me.Grid.Columns("SNoviembre").CellStyle = Me.Grid.FormatStyles("FSNegrita")
        Me.Grid.Columns("STotalLinea").CellStyle = Me.Grid.FormatStyles("FSNegrita")
    End Sub

    ''' <summary>
    ''' If dtTiposInformes has no rows, cboTipo stays empty and QueryExecuting refuses to run until
    ''' a type is picked.
    ''' </summary>
    Private Sub LoadValores()
        If Not dtTiposInformes Is Nothing AndAlso dtTiposInformes.Rows.Count > 0 Then
            Me.cboTipo.Value = dtTiposInformes.Rows(0).Item("Tipo")
        End If

        ' Only the label of the checked currency gets its text, and the other is hidden. Each
        ' currency is fetched through ExecuteTask with Date.MinValue as the argument.
        If Me.optMonedaA.Checked Then
            Me.lblMonedaA.Text = " -  " & Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(New Task(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA), Date.MinValue).Texto
            Me.lblMonedaB.Visible = False
        ElseIf Me.optMonedaB.Checked Then
            Me.lblMonedaB.Text = " -  " & Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(New Task(Of Date, MonedaInfo)(AddressOf Moneda.MonedaB), Date.MinValue).Texto
            Me.lblMonedaA.Visible = False
        End If
        ' This is always currency A's abbreviation, because LoadDiseño has just checked
        ' optMonedaA.
        Me.lblAbrMoneda.Text = Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(New Task(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA), Date.MinValue).Abreviatura
    End Sub

    ''' <summary>
    ''' Validates the type and the year, then fills the grid itself. Setting e.Cancel stops the base
    ''' query on any failed check or exception.
    ''' </summary>
    Private Sub EstadisticaAVAños_QueryExecuting( _
     ByVal sender As Object, _
     ByRef e As Expertis.Engine.UI.QueryExecutingEventArgs _
     ) Handles MyBase.QueryExecuting
        Try
            If Me.cboTipo.Value = Nothing Then
                ExpertisApp.GenerateMessage("Es necesario seleccionar un tipo de informe.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.cboTipo.Focus()
                e.Cancel = True
                Exit Sub
            End If

            ' A blank year gets through cbxAño's Validating handler, so this is where an empty
            ' year is caught.
            If Length(cbxAño.Value) = 0 Then
                ExpertisApp.GenerateMessage("Es necesario seleccionar un Año.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                e.Cancel = True
                Exit Sub
            End If

            ' Only the first returned row is used. Its ID, Descripcion, GroupBy and OrderBy
            ' columns hold SQL expressions, so strDescripcion becomes "<ID expr> AS
            ' ID1,<Descripcion expr> AS Desc1".
            Dim mDevIDAgru1() As DataRow = ObtenerIDConTipo(Me.cboTipo.Value)

            Dim strDescripcion As String = mDevIDAgru1(0)("ID") & " AS ID1," & mDevIDAgru1(0)("Descripcion") & " AS Desc1"

            Dim strGroupBy As String = mDevIDAgru1(0)("GroupBy")
            Dim strOrder As String = mDevIDAgru1(0)("OrderBy")

            ' Net amount uses the stored line amount and gross amount recomputes QServida * Precio
            ' / UDValoracion, both rounded to 2 decimals in the chosen currency. Quantity sums
            ' QInterna unrounded. Example: QServida 10, PrecioA 3.5 and UDValoracion 100 give
            ' 0.35.
            Dim strCampoATotalizar As String
            strCampoATotalizar = String.Empty

            If Me.optImporte.Checked Then
                If optMonedaA.Checked Then
                    strCampoATotalizar = "ROUND(tbAlbaranVentaLinea.ImporteA, 2)"
                Else
                    strCampoATotalizar = "ROUND(tbAlbaranVentaLinea.ImporteB, 2)"
                End If
            ElseIf optImporteBruto.Checked Then
                If optMonedaA.Checked Then
                    strCampoATotalizar = "ROUND((tbAlbaranVentaLinea.QServida * tbAlbaranVentaLinea.PrecioA / tbAlbaranVentaLinea.UDValoracion), 2)"
                Else
                    strCampoATotalizar = "ROUND((tbAlbaranVentaLinea.QServida * tbAlbaranVentaLinea.PrecioB / tbAlbaranVentaLinea.UDValoracion), 2)"
                End If
            Else
                strCampoATotalizar = "tbAlbaranVentaLinea.QInterna"
            End If

            ' ObtenerEstadistica reads all the other filter controls itself. Being overridable, it
            ' is the point where a derived form can change the data source.
            Me.Grid.DataSource = ObtenerEstadistica(strDescripcion, strCampoATotalizar, strGroupBy, strOrder)

            ' Refilling the type list replaces cboTipo's DataSource, so the current selection is
            ' saved as a string first and put back afterwards.
            Dim selectedValue As String = CStr(Me.cboTipo.Value)
            Me.RellenarComboTipo()
            Me.cboTipo.Value = selectedValue

            ' EmpresaGrupo is the only filter that is also added to the base query's filter.
            If Me.cbxEmpresaGrupo.Value <> enumBoolean.NoDefinido Then
                e.Filter.Add("EmpresaGrupo", FilterOperator.Equal, Me.cbxEmpresaGrupo.Value)
            End If

            ' The abbreviation follows the currency queried, so the total boxes are labelled with
            ' the right currency.
            If Me.optMonedaA.Checked Then
                Me.lblAbrMoneda.Text = Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(New Task(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA), Date.MinValue).Abreviatura
            Else
                Me.lblAbrMoneda.Text = Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(New Task(Of Date, MonedaInfo)(AddressOf Moneda.MonedaB), Date.MinValue).Abreviatura
            End If

        Catch ex As Exception
            ' Any exception in building or running the query cancels it and shows only the message
            ' text.
            e.Cancel = True
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sums each month column and STotalLinea over the grid's rows with GetTotal and puts the
    ''' results in the matching text boxes. The totals therefore match what the grid holds after the
    ''' query.
    ''' </summary>
    Private Sub EstadisticaAVAños_QueryExecuted(ByVal sender As Object, ByRef e As Expertis.Engine.UI.QueryExecutedEventArgs) Handles MyBase.QueryExecuted
        With Me.Grid
            Me.txtEnero.Value = .GetTotal(.Columns("SEnero"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Me.txtFebrero.Value = .GetTotal(.Columns("SFebrero"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Me.txtMarzo.Value = .GetTotal(.Columns("SMarzo"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Me.txtAbril.Value = .GetTotal(.Columns("SAbril"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Me.txtMayo.Value = .GetTotal(.Columns("SMayo"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Me.txtJunio.Value = .GetTotal(.Columns("SJunio"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Me.txtJulio.Value = .GetTotal(.Columns("SJulio"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Me.txtAgosto.Value = .GetTotal(.Columns("SAgosto"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Me.txtSeptiembre.Value = .GetTotal(.Columns("SSeptiembre"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Me.txtOctubre.Value = .GetTotal(.Columns("SOctubre"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Me.txtNoviembre.Value = .GetTotal(.Columns("SNoviembre"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Me.txtDiciembre.Value = .GetTotal(.Columns("SDiciembre"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Me.txtTotal.Value = .GetTotal(.Columns("STotalLinea"), Janus.Windows.GridEX.AggregateFunction.Sum)
        End With
    End Sub

    ''' <summary>
    ''' Puts the filters and the amount and currency options back to their start state after the
    ''' base form clears its filter.
    ''' </summary>
    Private Sub EstadisticaAVAños_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared

        Dim mMoneda As Moneda
        mMoneda = New Moneda

        ' Each of the four tri-state combos is set to the value 2, and the year is set to the
        ' current year.
        Me.cbxCEE.Value = 2
        Me.cbxExtranjero.Value = 2
        Me.cbxFacturable.Value = 2
        Me.cbxEmpresaGrupo.Value = 2

        Me.cbxAño.Value = Date.Today.Year

        ' Resets to net amount in currency A. The panel and the abbreviation are shown again
        ' because quantity mode hides them.
        Me.optImporte.Checked = True
        Me.optCantidad.Checked = False

        Me.optMonedaA.Checked = True
        Me.pnlMonedas.Visible = True
        Me.lblAbrMoneda.Visible = True
        ' Choosing currency B may have hidden lblMonedaA and moved the text to lblMonedaB, so A's
        ' label is refilled and shown and B's is hidden.
        Me.lblMonedaA.Text = " -  " & Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(New Task(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA), Date.MinValue).Texto
        Me.lblMonedaA.Visible = True
        Me.lblMonedaB.Visible = False
    End Sub

    ''' <summary>
    ''' The EAVAD alias gets a report built here from two groupings; on OK it is opened and the base
    ''' report is cancelled. Any other alias only gets its formulas filled from the filter controls.
    ''' </summary>
    Private Sub EstadisticaAVAños_SetReportDesignObjects( _
     ByVal sender As Object, _
     ByVal e As Expertis.Engine.UI.ReportDesignObjectsEventArgs _
     ) Handles MyBase.SetReportDesignObjects
        Try
            Dim mMoneda As Moneda
            mMoneda = New Moneda

            If e.Alias = "EAVAD" Then
                ' The dialog result is kept in a local, so disposing the dialog before testing it
                ' is harmless.
                Dim fwiAgru As New frmSelAgrupacion()
                Dim result As DialogResult = fwiAgru.ShowDialog()
                fwiAgru.Dispose()
                If result = DialogResult.OK Then

                    Dim strGroupBy As String
                    Dim strOrder As String
                    Dim strCampoATotalizar As String
                    Dim strSelect As String
                    Dim mDevID() As DataRow
                    Dim newReportEANoAlm As New Report("EAVAD")

                    ' Each formula is set only when its control has text; otherwise the formula is
                    ' left untouched.
                    If advIDTipo.TextLength > 0 Then
                        newReportEANoAlm.Formulas("Tipo").Text = advIDTipo.Text
                    End If
                    If advIDFamilia.TextLength > 0 Then
                        newReportEANoAlm.Formulas("Familia").Text = advIDFamilia.Text
                    End If

                    If advIDCliente.TextLength > 0 Then
                        newReportEANoAlm.Formulas("Cliente").Text = advIDCliente.Text
                    End If

                    If advIDArticulo.TextLength > 0 Then
                        newReportEANoAlm.Formulas("Articulo").Text = advIDArticulo.Text
                    End If

                    If advIDPais.TextLength > 0 Then
                        newReportEANoAlm.Formulas("Pais").Text = advIDPais.Text
                    End If

                    If txtProvincia.TextLength > 0 Then
                        newReportEANoAlm.Formulas("Provincia").Text = txtProvincia.Text
                    End If

                    If advIDZona.TextLength > 0 Then
                        newReportEANoAlm.Formulas("Zona").Text = advIDZona.Text
                    End If

                    If advIDMercado.TextLength > 0 Then
                        newReportEANoAlm.Formulas("Mercado").Text = advIDMercado.Text
                    End If

                    If cbxAño.TextLength > 0 Then
                        newReportEANoAlm.Formulas("Año").Text = cbxAño.Text
                    End If

                    ' Tri-state filters are written only when defined, using the combo's display
                    ' text rather than its value.
                    If cbxEmpresaGrupo.Value <> enumBoolean.NoDefinido Then
                        newReportEANoAlm.Formulas("EmpresaGrupo").Text = cbxEmpresaGrupo.Text
                    End If

                    If cbxCEE.Value <> enumBoolean.NoDefinido Then
                        newReportEANoAlm.Formulas("CEE").Text = cbxCEE.Text
                    End If

                    If cbxExtranjero.Value <> enumBoolean.NoDefinido Then
                        newReportEANoAlm.Formulas("Extranjero").Text = cbxExtranjero.Text
                    End If

                    If optMonedaA.Checked Then
                        newReportEANoAlm.Formulas("Moneda").Text = Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(New Task(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA), Date.MinValue).Texto
                    Else
                        newReportEANoAlm.Formulas("Moneda").Text = Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(New Task(Of Date, MonedaInfo)(AddressOf Moneda.MonedaB), Date.MinValue).Texto
                    End If

                    ' Example: groupings "cliente" and "familia" give "CLIENTE y FAMILIA".
                    newReportEANoAlm.Formulas("TipoInforme").Text = UCase(mAgrupacion1) & " y " & UCase(mAgrupacion2)

                    ' The first grouping supplies ID1 and Desc1, and its GroupBy and OrderBy come
                    ' first, so it is the outer level of the report.
                    mDevID = ObtenerIDConTipo(mAgrupacion1)
                    strSelect = mDevID(0)("ID") & " AS ID1," & mDevID(0)("Descripcion") & " AS Desc1"

                    strGroupBy = mDevID(0)("GroupBy")
                    strOrder = mDevID(0)("OrderBy")

                    mDevID = ObtenerIDConTipo(mAgrupacion2)

                    ' The second grouping is appended with commas, so GroupBy fragments "A" and
                    ' "B" become "A,B" and the query groups by both.
                    strSelect = strSelect & "," & mDevID(0)("ID") & " AS ID2," & mDevID(0)("Descripcion") & " AS Desc2"

                    strGroupBy = strGroupBy & "," & mDevID(0)("GroupBy")
                    strOrder = strOrder & "," & mDevID(0)("OrderBy")

                    ' This is the same totalling rule as in QueryExecuting. The two blocks must be
                    ' kept in step or the grid and the report will total different fields.
                    If Me.optImporte.Checked Then
                        If optMonedaA.Checked Then
                            strCampoATotalizar = "ROUND(tbAlbaranVentaLinea.ImporteA, 2)"
                        Else
                            strCampoATotalizar = "ROUND(tbAlbaranVentaLinea.ImporteB, 2)"
                        End If
                    ElseIf optImporteBruto.Checked Then
                        If optMonedaA.Checked Then
                            strCampoATotalizar = "ROUND((tbAlbaranVentaLinea.QServida * tbAlbaranVentaLinea.PrecioA / tbAlbaranVentaLinea.UDValoracion), 2)"
                        Else
                            strCampoATotalizar = "ROUND((tbAlbaranVentaLinea.QServida * tbAlbaranVentaLinea.PrecioB / tbAlbaranVentaLinea.UDValoracion), 2)"
                        End If
                    Else
                        strCampoATotalizar = "tbAlbaranVentaLinea.QInterna"
                    End If

                    ' Takes the same filter list as ObtenerEstadistica but with the two-level
                    ' select and grouping, so it does not pass through the overridable function.
                    Dim d As New DataEstadisticaCantidadesMeses(strSelect, strCampoATotalizar, _
                                            Me.advIDTipo.Text, _
                                            Me.advIDFamilia.Text, _
                                            Me.advIDArticulo.Text, _
                                            Me.advIDCliente.Text, _
                                            Me.advsGrupoCliente.Text, _
                                            Me.advIDTipoAlbaran.Text, _
                                            Me.advIDMercado.Text, _
                                            Me.txtProvincia.Text, _
                                            Me.advIDZona.Text, _
                                            Me.advIDPais.Text, _
                                            cbxFacturable.Value, _
                                            cbxCEE.Value, _
                                            cbxExtranjero.Value, _
                                            CInt(cbxAño.Value), _
                                            CType(cbxEmpresaGrupo.Value, enumBoolean), _
                                            strGroupBy, strOrder)

                    Dim dtEstadisticas As DataTable = Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of DataEstadisticaCantidadesMeses, DataTable)(AddressOf ObtenerEstadisticaCantidadesMeses, d)

                    newReportEANoAlm.DataSource = dtEstadisticas

                    ' Cancelling stops the base form from printing its own EAVAD report, and the
                    ' groupings are cleared before the new report is opened, so a later run does
                    ' not reuse them.
                    e.Cancel = True
                    mAgrupacion1 = String.Empty
                    mAgrupacion2 = String.Empty
                    Cyrinex.Expertis.Engine.UI.ExpertisApp.OpenReport(newReportEANoAlm)
                Else
                    ' When the grouping dialog is cancelled, no report is printed at all.
                    e.Cancel = True
                End If
            Else
                ' The same formulas as above are set on the report the base form is about to
                ' print, with TipoInforme taken from cboTipo's text.
                If advIDTipo.TextLength > 0 Then
                    e.Formulas("Tipo").Text = advIDTipo.Text
                End If
                If advIDFamilia.TextLength > 0 Then
                    e.Formulas("Familia").Text = advIDFamilia.Text
                End If

                If advIDCliente.TextLength > 0 Then
                    e.Formulas("Cliente").Text = advIDCliente.Text
                End If

                If advIDArticulo.TextLength > 0 Then
                    e.Formulas("Articulo").Text = advIDArticulo.Text
                End If

                If advIDPais.TextLength > 0 Then
                    e.Formulas("Pais").Text = advIDPais.Text
                End If

                If txtProvincia.TextLength > 0 Then
                    e.Formulas("Provincia").Text = txtProvincia.Text
                End If

                If advIDZona.TextLength > 0 Then
                    e.Formulas("Zona").Text = advIDZona.Text
                End If

                If advIDMercado.TextLength > 0 Then
                    e.Formulas("Mercado").Text = advIDMercado.Text
                End If

                If cbxAño.TextLength > 0 Then
                    e.Formulas("Año").Text = cbxAño.Text
                End If

                If cbxEmpresaGrupo.Value <> enumBoolean.NoDefinido Then
                    e.Formulas("EmpresaGrupo").Text = cbxEmpresaGrupo.Text
                End If

                If cbxCEE.Value <> enumBoolean.NoDefinido Then
                    e.Formulas("CEE").Text = cbxCEE.Text
                End If

                If cbxExtranjero.Value <> enumBoolean.NoDefinido Then
                    e.Formulas("Extranjero").Text = cbxExtranjero.Text
                End If

                If optMonedaA.Checked Then
                    e.Formulas("Moneda").Text = Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(New Task(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA), Date.MinValue).Texto
                Else
                    e.Formulas("Moneda").Text = Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(New Task(Of Date, MonedaInfo)(AddressOf Moneda.MonedaB), Date.MinValue).Texto
                End If

                e.Formulas("TipoInforme").Text = cboTipo.Text
            End If
        Catch ex As Exception
            ' On failure the report is cancelled and the groupings are cleared too, so a later
            ' EAVAD run starts empty.
            e.Cancel = True
            mAgrupacion1 = String.Empty
            mAgrupacion2 = String.Empty

            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' "Cliente" shows the EmpresaGrupo filter and "Cliente Grupo" shows the client-group search.
    ''' Each of these two cases only shows its own pair and leaves the other pair as it was. Any
    ''' other type hides both pairs and empties advsGrupoCliente, whose text is always passed to the
    ''' query.
    ''' </summary>
    Private Sub cboTipo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTipo.ValueChanged
        Select Case cboTipo.Value
            Case "Cliente"
                cbxEmpresaGrupo.Visible = True
                lblEmpresaGrupo.Visible = True

            Case "Cliente Grupo"
                lblGrupoCliente.Visible = True
                advsGrupoCliente.Visible = True

            Case Else
                cbxEmpresaGrupo.Visible = False
                lblEmpresaGrupo.Visible = False
                lblGrupoCliente.Visible = False
                advsGrupoCliente.Visible = False
                advsGrupoCliente.Value = ""
        End Select
    End Sub

    ''' <summary>
    ''' Puts the SQL fragments, the filter texts (passed even when empty), the three tri-state
    ''' values, the year as an integer and EmpresaGrupo as enumBoolean into one
    ''' DataEstadisticaCantidadesMeses. It then runs ObtenerEstadisticaCantidadesMeses on it through
    ''' ExecuteTask.
    ''' </summary>
    Protected Overridable Function ObtenerEstadistica(ByVal strSelect As String, ByVal strCampoATotalizar As String, ByVal strGroupBy As String, ByVal strOrder As String) As DataTable
        Dim d As New DataEstadisticaCantidadesMeses(strSelect, strCampoATotalizar, _
                                        Me.advIDTipo.Text, _
                                        Me.advIDFamilia.Text, _
                                        Me.advIDArticulo.Text, _
                                        Me.advIDCliente.Text, _
                                        Me.advsGrupoCliente.Text, _
                                        Me.advIDTipoAlbaran.Text, _
                                        Me.advIDMercado.Text, _
                                        Me.txtProvincia.Text, _
                                        Me.advIDZona.Text, _
                                        Me.advIDPais.Text, _
                                        cbxFacturable.Value, _
                                        cbxCEE.Value, _
                                        cbxExtranjero.Value, _
                                        CInt(cbxAño.Value), _
                                        CType(cbxEmpresaGrupo.Value, enumBoolean), _
                                        strGroupBy, strOrder)

        Return Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of DataEstadisticaCantidadesMeses, DataTable)(AddressOf ObtenerEstadisticaCantidadesMeses, d)
    End Function

    ''' <summary>
    ''' Reloads the report types with a Nothing argument and keeps the table in dtTiposInformes,
    ''' which LoadValores uses to preselect the first type.
    ''' </summary>
    Private Sub RellenarComboTipo()
        dtTiposInformes = Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf ObtenerEstadisticaAVTipos, Nothing)
        Me.cboTipo.DataSource = dtTiposInformes
    End Sub

    ''' <summary>
    ''' When a type is entered, the family search only offers families of that IDTipo.
    ''' </summary>
    Private Sub FwiFamilia_SetPredefinedFilter( _
        ByVal sender As Object, _
        ByVal e As Expertis.Engine.UI.AdvSearchFilterEventArgs _
    ) Handles advIDFamilia.SetPredefinedFilter
        If advIDTipo.TextLength > 0 Then
            e.Filter.Add(New StringFilterItem("IDTipo", FilterOperator.Equal, advIDTipo.Text))
        End If

    End Sub

    ''' <summary>
    ''' Quantity totals QInterna, which has no currency, so both amount options are cleared and the
    ''' currency panel and abbreviation are hidden.
    ''' </summary>
    Private Sub fwiCantidad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optCantidad.Click
        Me.optImporte.Checked = False
        Me.optImporteBruto.Checked = False
        Me.lblAbrMoneda.Visible = False
        Me.pnlMonedas.Visible = False
    End Sub

    ''' <summary>
    ''' Acts only while optMonedaB is hidden. It then restores net amount in currency A and shows
    ''' the currency panel and abbreviation again.
    ''' </summary>
    Private Sub fwiImporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optImporte.Click
        If Not Me.optMonedaB.Visible Then
            Me.optImporte.Checked = True
            Me.lblMonedaA.Visible = True
            Me.lblMonedaB.Visible = False
            Me.optMonedaA.Checked = True
            Me.lblAbrMoneda.Visible = True
            Me.pnlMonedas.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Acts only while optMonedaA is hidden. It makes both currency options visible, selects A and
    ''' shows the panel and abbreviation.
    ''' </summary>
    Private Sub FwiImporteBruto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optImporteBruto.Click
        If Not Me.optMonedaA.Visible Then
            Me.optImporte.Checked = False
            Me.optMonedaA.Visible = True
            Me.lblMonedaA.Visible = True
            Me.lblMonedaB.Visible = False
            Me.optMonedaA.Checked = True
            Me.optMonedaB.Visible = True
            Me.lblAbrMoneda.Visible = True
            Me.pnlMonedas.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The two currency options are kept mutually exclusive by hand, and A's label is refreshed
    ''' from Moneda.MonedaA on each click.
    ''' </summary>
    Private Sub fwiMonedaA_Click1(ByVal sender As Object, ByVal e As System.EventArgs) Handles optMonedaA.Click
        Dim mMoneda As New Moneda
        Me.optMonedaA.Checked = True
        Me.lblMonedaA.Visible = True
        Me.optMonedaB.Checked = False
        Me.lblMonedaB.Visible = False
        Me.lblMonedaA.Text = " -  " & Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(New Task(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA), Date.MinValue).Texto

    End Sub

    ''' <summary>
    ''' Mirror of the currency A handler: it selects B, hides A's label and refreshes B's label from
    ''' Moneda.MonedaB.
    ''' </summary>
    Private Sub fwiMonedaB_Click1(ByVal sender As Object, ByVal e As System.EventArgs) Handles optMonedaB.Click
        Dim mMoneda As New Moneda
        Me.optMonedaA.Checked = False
        Me.lblMonedaA.Visible = False
        Me.optMonedaB.Checked = True
        Me.lblMonedaB.Visible = True
        Me.lblMonedaB.Text = " -  " & Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(New Task(Of Date, MonedaInfo)(AddressOf Moneda.MonedaB), Date.MinValue).Texto
    End Sub

    ''' <summary>
    ''' A numeric year must lie between 1000 and 10000 inclusive, so 999 is rejected and 10000
    ''' accepted. A bad entry is replaced with the current year without cancelling validation. Blank
    ''' text passes here and is rejected by QueryExecuting.
    ''' </summary>
    Private Sub cboAnio_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbxAño.Validating
        If IsNumeric(Me.cbxAño.Value) Then
            If Me.cbxAño.Value < 1000 Or Me.cbxAño.Value > 10000 Then
                ExpertisApp.GenerateMessage("El campo Año introducido no es correcto.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.cbxAño.Value = System.DateTime.Today.Year
                Exit Sub

            End If
        Else
            ' Non-numeric text that is not blank gets the same warning and reset as an
            ' out-of-range year.
            If Me.cbxAño.Text.Trim <> "" Then
                ExpertisApp.GenerateMessage("El campo Año introducido no es correcto.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Me.cbxAño.Value = System.DateTime.Today.Year
            End If

        End If
    End Sub


#End Region

End Class
