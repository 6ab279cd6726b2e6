' Monthly sales-invoice statistics screen that compares up to two years. On load it fills the
' year, report-type and yes/no combos, reads the two currencies and sets default filters. When a
' query runs, the chosen report type is looked up through GeneralEstadistica to get its select,
' group-by and order-by SQL fragments. An amount expression is then picked from the
' net/gross/quantity and currency options, and ObtenerEstadistica sends all of these, with every
' filter control's value, to FacturaVentaCabecera.ObtenerEstadisticaCantidadesMeses and binds the
' result to the grid. After the query the monthly column sums fill the total boxes, and printing
' the EFVAD report asks for two groupings and builds a two-level query instead.
Option Compare Text
Option Explicit On 

Imports System.Windows.Forms
Imports System.Data
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE

<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
Public Class EstadisticaFVAnos
    Inherits CIMnto

    ''' <summary>
    ''' Currency descriptions for the A and B amounts, read once on load. optMonedaA/optMonedaB
    ''' decide which one labels the screen and the Moneda report formula, and which Importe/Precio
    ''' column the amount expression uses.
    ''' </summary>
    Private mMonedaA, mMonedaB As MonedaInfo

#Region " Inicializaciones "

    Public Sub New()
        ' Llamada necesaria para el Diseñador.
        InitializeComponent()
        ' Agregue el código de inicialización después de la llamada a InitializeComponent
    End Sub

    ''' <summary>
    ''' Order matters here: report types must be loaded before LoadValores selects the first one,
    ''' and both currencies before LoadValores and InitFilterCriteria read their Texto. In design
    ''' mode nothing runs, so the designer makes no ExpertisApp calls.
    ''' </summary>
    Private Sub EstadisticaFVAños_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            CommonMembers.RellenarComboAños(Me.cbxAño1)
            CommonMembers.RellenarComboAños(Me.cbxAño2)

            LoadTiposInforme()
            LoadMonedasInfo()
            LoadEnums()

            LoadFormatGrid()
            LoadValores()

            InitFilterCriteria()
        End If
    End Sub

    Private Sub LoadTiposInforme()
        ' The table is stored in GeneralEstadistica, so LoadValores and the later ObtenerIDConTipo
        ' lookups work from the same list of report types that the combo is bound to.
        GeneralEstadistica.dtTiposInformes = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf AlbaranVentaCabecera.ObtenerEstadisticaAVTipos, Nothing)
        CbxTipo.DataSource = GeneralEstadistica.dtTiposInformes
    End Sub

    Private Sub LoadMonedasInfo()
        Me.mMonedaA = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, Date.MinValue)
        Me.mMonedaB = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaB, Date.MinValue)
    End Sub

    Private Sub LoadEnums()
        ' Each yes/no filter has its own enumBoolean list. None means "no filter", and the
        ' query and report code skip the filter whenever the value is None.
        Dim data As New EnumData("enumBoolean")
        Me.cbxExtranjero.DataSource = data
        Me.cbxCEE.DataSource = New EnumData("enumBoolean")

        Me.cbxEmpresaGrupo.DataSource = New EnumData("enumBoolean")
    End Sub

    ''' <summary>
    ''' Bold style goes on the odd-numbered months (January, March, May, July, September, November)
    ''' in both the plain and the "2" column sets, so adjacent months alternate in weight.
    ''' </summary>
    Private Sub LoadFormatGrid()
        Me.Grid.Columns("SEnero").CellStyle = Me.Grid.FormatStyles("FSNegrita")
        Me.Grid.Columns("SEnero2").CellStyle = Me.Grid.FormatStyles("FSNegrita")
        Me.Grid.Columns("SMarzo").CellStyle = Me.Grid.FormatStyles("FSNegrita")
        Me.Grid.Columns("SMarzo2").CellStyle = Me.Grid.FormatStyles("FSNegrita")
        Me.Grid.Columns("SMayo").CellStyle = Me.Grid.FormatStyles("FSNegrita")
        Me.Grid.Columns("SMayo2").CellStyle = Me.Grid.FormatStyles("FSNegrita")
        Me.Grid.Columns("SJulio").CellStyle = Me.Grid.FormatStyles("FSNegrita")
        Me.Grid.Columns("SJulio2").CellStyle = Me.Grid.FormatStyles("FSNegrita")
        Me.Grid.Columns("SSeptiembre").CellStyle = Me.Grid.FormatStyles("FSNegrita")
        Me.Grid.Columns("SSeptiembre2").CellStyle = Me.Grid.FormatStyles("FSNegrita")
        Me.Grid.Columns("SNoviembre").CellStyle = Me.Grid.FormatStyles("FSNegrita")
        Me.Grid.Columns("SNoviembre2").CellStyle = Me.Grid.FormatStyles("FSNegrita")
    End Sub

    Private Sub LoadValores()
        ' With a missing or empty type list cbxTipo stays empty, and QueryExecuting then refuses
        ' to run until the user picks a type.
        If (Not GeneralEstadistica.dtTiposInformes Is Nothing) AndAlso (GeneralEstadistica.dtTiposInformes.Rows.Count > 0) Then
            Me.cbxTipo.Value = GeneralEstadistica.dtTiposInformes.Rows(0).Item("Tipo")
        End If

        ' Labels start with currency A, matching optMonedaA being checked in InitFilterCriteria.
        Me.lblAbrMoneda.Text = Me.mMonedaA.Abreviatura
        Me.lblMonedaA.Text = " -  " & Me.mMonedaA.Texto
    End Sub

    ''' <summary>
    ''' Resets the options to their defaults: currency A, net amount, the yes/no filters at None and
    ''' the current year. It also runs when the user clears the filter. Year 2 is not touched here.
    ''' </summary>
    Private Sub InitFilterCriteria()
        Me.optMonedaA.Checked = True
        Me.lblMonedaA.Visible = True
        Me.lblMonedaA.Text = " -  " & Me.mMonedaA.Texto
        Me.lblMonedaB.Visible = False
        Me.optImporteNeto.Checked = True
        Me.lblAbrMoneda.Visible = True
        Me.pnlMonedas.Visible = True
        Me.cbxExtranjero.Value = enumBoolean.None
        Me.cbxCEE.Value = enumBoolean.None
        Me.cbxAño1.Value = Date.Today.Year
        Me.cbxEmpresaGrupo.Value = enumBoolean.None
    End Sub

#End Region

    ''' <summary>
    ''' Checks the mandatory type and year, and a failed check sets e.Cancel. Otherwise it runs the
    ''' statistic and binds the grid directly from ObtenerEstadistica. Only the EmpresaGrupo value
    ''' is handed back through e.Filter.
    ''' </summary>
    Private Sub EstadisticaFVAños_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        Dim strImportes As String = String.Empty
        Dim drEstadistica() As DataRow
        'Comprobamos los datos obligatorios en el cuadro de filtro
        If Length(Me.cbxTipo.Value) = 0 Then
            ExpertisApp.GenerateMessage("Es necesario seleccionar un tipo de informe.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.cbxTipo.Focus()
            e.Cancel = True
        ElseIf Length(Me.cbxAño1.Value) = 0 Then
            ExpertisApp.GenerateMessage("Es necesario seleccionar un Año.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            e.Cancel = True
        Else
            'seleccionamos los datos estadísticos para la consulta
            drEstadistica = GeneralEstadistica.ObtenerIDConTipo(CStr(Me.cbxTipo.Value))
            ' Only the first row returned for the type is used. With an ID value X and a
            ' Descripcion value Y this builds "X AS ID1,Y AS Desc1".
            Dim strAgrupar As String = drEstadistica(0).Item("ID") & " AS ID1," & drEstadistica(0).Item("Descripcion") & " AS Desc1"
            Dim strGroupBy As String = CStr(drEstadistica(0).Item("GroupBy"))
            Dim strOrderBy As String = CStr(drEstadistica(0).Item("OrderBy"))

            'Obtenemos el tipo de informe (importe neto, bruto o cantidades)
            If Me.optImporteNeto.Checked Then
                If Me.optMonedaA.Checked Then
                    ' Net amount takes the stored line amount in the chosen currency, rounded to
                    ' two decimals.
                    strImportes = "ROUND(tbFacturaVentaLinea.ImporteA, 2)"
                Else
                    strImportes = "ROUND(tbFacturaVentaLinea.ImporteB, 2)"
                End If
            ElseIf Me.optImporteBruto.Checked Then
                If Me.optMonedaA.Checked Then
                    ' Gross amount is recomputed from quantity and unit price per valuation unit:
                    ' Cantidad 10, PrecioA 25.5 and UDValoracion 100 give ROUND(10 * 25.5 / 100,
                    ' 2) = 2.55.
                    strImportes = "ROUND((tbFacturaVentaLinea.Cantidad * tbFacturaVentaLinea.PrecioA / tbFacturaVentaLinea.UDValoracion), 2)"
                Else
                    strImportes = "ROUND((tbFacturaVentaLinea.Cantidad * tbFacturaVentaLinea.PrecioB / tbFacturaVentaLinea.UDValoracion), 2)"
                End If
            Else
                ' Quantities ignore the currency choice, and QInterna is used unrounded.
                strImportes = "tbFacturaVentaLinea.QInterna"
            End If

            'Le pasamos todos los parámetros en un sólo bloque
            Me.Grid.DataSource = Me.ObtenerEstadistica(strAgrupar, strImportes, strGroupBy, strOrderBy)

            'tener en cuenta el paso del parámetro EmpresaGrupo
            If Me.cbxEmpresaGrupo.Value <> enumBoolean.None Then
                ' The other filter values reach the server as ObtenerEstadistica arguments;
                ' EmpresaGrupo is the only one also added to e.Filter.
                e.Filter.Add("EmpresaGrupo", FilterOperator.Equal, Me.cbxEmpresaGrupo.Value)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Fills the footer boxes from the grid's column sums after each query. There is one box per
    ''' S&lt;Month&gt; column, plus STotalLinea and STotalLinea2 for the totals. The month columns
    ''' ending in 2 are not summed here.
    ''' </summary>
    Private Sub EstadisticaFVAños_QueryExecuted(ByVal sender As System.Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles Me.QueryExecuted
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
            Me.txtTotal2.Value = .GetTotal(.Columns("STotalLinea2"), Janus.Windows.GridEX.AggregateFunction.Sum)
        End With
    End Sub

#Region " Criterios de Filtrado "

    Private Sub EstadisticaFVAños_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        Me.InitFilterCriteria()
    End Sub

    Private Sub cbxTipo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxTipo.ValueChanged
        ' GetType(Cliente).Name yields the class name, so the EmpresaGrupo filter shows only for
        ' the report type whose value equals that name. Under Option Compare Text this match, like
        ' the "Cliente Grupo" check below, ignores case.
        cbxEmpresaGrupo.Visible = cbxTipo.Value = GetType(Cliente).Name
        lblEmpresaGrupo.Visible = cbxEmpresaGrupo.Visible

        If cbxTipo.Value = "Cliente Grupo" Then
            lblGrupoCliente.Visible = True
            advGrupoCliente.Visible = True
        Else
            lblGrupoCliente.Visible = False
            advGrupoCliente.Visible = False
            ' Clearing the hidden box matters because ObtenerEstadistica and the report formulas
            ' read advGrupoCliente.Text whether or not it is visible, so a stale value would still
            ' filter.
            advGrupoCliente.Value = ""
        End If
    End Sub

#End Region

#Region " Informes "

    ''' <summary>
    ''' For alias EFVAD it cancels the default report and opens one it builds itself. For any other
    ''' alias it only fills formulas on e. Any exception cancels printing, resets the shared
    ''' groupings and shows the message.
    ''' </summary>
    Private Sub EstadisticaFVAños_SetReportDesignObjects(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportDesignObjectsEventArgs) Handles Me.SetReportDesignObjects
        Try
            If e.Alias = "EFVAD" Then
                Dim drEstadistica() As DataRow
                'gestionar lo de una selección de agrupación de la estadística
                Dim frmAgrupacion As New frmSelAgrupacion
                ' The dialog is disposed right after ShowDialog. Afterwards only its result and
                ' the groupings left in GeneralEstadistica.mAgrupacion1 and mAgrupacion2 are used.
                Dim resultado As DialogResult = frmAgrupacion.ShowDialog
                frmAgrupacion.Dispose()
                If resultado = DialogResult.OK Then
                    Dim rptEstadistica As New Report("EFVAD")
                    'Modificamos los valores que no entrarían en el criterio de Filtro que nos pasan por defecto
                    rptEstadistica.Formulas("TipoInforme").Text = UCase(GeneralEstadistica.mAgrupacion1) & " y " & UCase(GeneralEstadistica.mAgrupacion2)
                    ' Each formula is set only when its filter box has text and is otherwise left
                    ' untouched.
                    If Me.advIDTipo.TextLength > 0 Then rptEstadistica.Formulas("Tipo").Text = Me.advIDTipo.Text
                    If Me.advIDFamilia.TextLength > 0 Then rptEstadistica.Formulas("Familia").Text = Me.advIDFamilia.Text
                    If Me.advIDCliente.TextLength > 0 Then rptEstadistica.Formulas("Cliente").Text = Me.advIDCliente.Text
                    If Me.advGrupoCliente.TextLength > 0 Then rptEstadistica.Formulas("GrupoCliente").Text = Me.advGrupoCliente.Text
                    If Me.advIDArticulo.TextLength > 0 Then rptEstadistica.Formulas("Articulo").Text = Me.advIDArticulo.Text
                    If Me.advIDPais.TextLength > 0 Then rptEstadistica.Formulas("Pais").Text = Me.advIDPais.Text
                    If Me.txtProvincia.TextLength > 0 Then rptEstadistica.Formulas("Provincia").Text = Me.txtProvincia.Text
                    If Me.advIDZona.TextLength > 0 Then rptEstadistica.Formulas("Zona").Text = Me.advIDZona.Text
                    If Me.advIDMercado.TextLength > 0 Then rptEstadistica.Formulas("Mercado").Text = Me.advIDMercado.Text
                    If Me.cbxAño1.TextLength > 0 Then rptEstadistica.Formulas("Año").Text = Me.cbxAño1.Text

                    If Me.optMonedaA.Checked Then
                        rptEstadistica.Formulas("Moneda").Text = Me.mMonedaA.Texto
                    Else
                        rptEstadistica.Formulas("Moneda").Text = Me.mMonedaB.Texto
                    End If
                    ' Yes/no filters are passed as the combo's display text, and only when the
                    ' value is not None.
                    If Me.cbxEmpresaGrupo.Value <> enumBoolean.None Then
                        rptEstadistica.Formulas("EmpresaGrupo").Text = cbxEmpresaGrupo.Text
                    End If
                    If Me.advIDCentroGestion.TextLength > 0 Then rptEstadistica.Formulas("CGestion").Text = Me.advIDCentroGestion.Text
                    If Me.cbxCEE.Value <> enumBoolean.None Then rptEstadistica.Formulas("CEE").Text = Me.cbxCEE.Text
                    If Me.cbxExtranjero.Value <> enumBoolean.None Then rptEstadistica.Formulas("Extranjero").Text = Me.cbxExtranjero.Text

                    'seleccionamos los datos estadísticos para la consulta
                    'Agrupación 1
                    Dim strImportes As String = String.Empty
                    ' The first grouping supplies ID1/Desc1 and the leading group-by and order-by
                    ' fragments. The second appends ID2/Desc2 and its own fragments after a comma,
                    ' so group-by fragments A and B become "A,B" and rows group by the first
                    ' grouping, then the second.
                    drEstadistica = GeneralEstadistica.ObtenerIDConTipo(GeneralEstadistica.mAgrupacion1)
                    'ID1, Desc1
                    Dim strAgrupar As String = drEstadistica(0).Item("ID") & " AS ID1," & drEstadistica(0).Item("Descripcion") & " AS Desc1"
                    'Order By
                    Dim strGroupBy As String = CStr(drEstadistica(0).Item("GroupBy"))
                    Dim strOrderBy As String = CStr(drEstadistica(0).Item("OrderBy"))
                    'Agrupación 2
                    drEstadistica = GeneralEstadistica.ObtenerIDConTipo(GeneralEstadistica.mAgrupacion2)
                    'ID2, Desc2
                    strAgrupar &= "," & drEstadistica(0).Item("ID") & " AS ID2," & drEstadistica(0).Item("Descripcion") & " AS Desc2"
                    'Group By
                    strGroupBy &= "," & drEstadistica(0).Item("GroupBy")
                    'Order By
                    strOrderBy &= "," & drEstadistica(0).Item("OrderBy")

                    'Obtenemos el tipo de informe (importe neto, bruto o cantidades)
                    If Me.optImporteNeto.Checked Then
                        If Me.optMonedaA.Checked Then
                            strImportes = "ROUND(tbFacturaVentaLinea.ImporteA, 2) "
                        Else
                            strImportes = "ROUND(tbFacturaVentaLinea.ImporteB, 2) "
                        End If
                    ElseIf Me.optImporteBruto.Checked Then
                        If Me.optMonedaA.Checked Then
                            strImportes = "ROUND((tbFacturaVentaLinea.Cantidad * tbFacturaVentaLinea.PrecioA / tbFacturaVentaLinea.UDValoracion), 2)"
                        Else
                            strImportes = "ROUND((tbFacturaVentaLinea.Cantidad * tbFacturaVentaLinea.PrecioB / tbFacturaVentaLinea.UDValoracion), 2)"
                        End If
                    Else 'Cantidades
                        strImportes = "tbFacturaVentaLinea.QInterna"
                    End If

                    'Le pasamos todos los parámetros en un sólo bloque
                    rptEstadistica.DataSource = Me.ObtenerEstadistica(strAgrupar, strImportes, strGroupBy, strOrderBy)

                    ' The default report is cancelled and the shared groupings are cleared before
                    ' this one opens, so the next EFVAD print does not reuse old groupings.
                    e.Cancel = True
                    GeneralEstadistica.mAgrupacion1 = String.Empty
                    GeneralEstadistica.mAgrupacion2 = String.Empty
                    ExpertisApp.OpenReport(rptEstadistica)
                Else
                    ' Cancelling the grouping dialog cancels printing altogether.
                    e.Cancel = True
                End If
            Else
                ' Other reports get the same filter formulas, plus the report type shown in
                ' cbxTipo as TipoInforme. e is not cancelled, so printing goes ahead with them.
                If Me.advIDTipo.TextLength > 0 Then e.Formulas("Tipo").Text = Me.advIDTipo.Text
                If Me.advIDFamilia.TextLength > 0 Then e.Formulas("Familia").Text = Me.advIDFamilia.Text
                If Me.advIDCliente.TextLength > 0 Then e.Formulas("Cliente").Text = Me.advIDCliente.Text
                If Me.advGrupoCliente.TextLength > 0 Then e.Formulas("GrupoCliente").Text = Me.advGrupoCliente.Text
                If Me.advIDArticulo.TextLength > 0 Then e.Formulas("Articulo").Text = Me.advIDArticulo.Text
                If Me.advIDPais.TextLength > 0 Then e.Formulas("Pais").Text = Me.advIDPais.Text
                If Me.txtProvincia.TextLength > 0 Then e.Formulas("Provincia").Text = Me.txtProvincia.Text
                If Me.advIDZona.TextLength > 0 Then e.Formulas("Zona").Text = Me.advIDZona.Text
                If Me.advIDMercado.TextLength > 0 Then e.Formulas("Mercado").Text = Me.advIDMercado.Text
                If Me.cbxAño1.TextLength > 0 Then e.Formulas("Año").Text = Me.cbxAño1.Text

                If Me.optMonedaA.Checked Then
                    e.Formulas("Moneda").Text = Me.mMonedaA.Texto
                Else
                    e.Formulas("Moneda").Text = Me.mMonedaB.Texto
                End If
                If Me.cbxEmpresaGrupo.Value <> enumBoolean.None Then
                    e.Formulas("EmpresaGrupo").Text = cbxEmpresaGrupo.Text
                End If
                If Me.advIDCentroGestion.TextLength > 0 Then e.Formulas("CGestion").Text = Me.advIDCentroGestion.Text
                If Me.cbxCEE.Value <> enumBoolean.None Then e.Formulas("CEE").Text = Me.cbxCEE.Text
                If Me.cbxExtranjero.Value <> enumBoolean.None Then e.Formulas("Extranjero").Text = Me.cbxExtranjero.Text
                e.Formulas("TipoInforme").Text = Me.cbxTipo.Text

            End If
        Catch ex As Exception
            e.Cancel = True
            GeneralEstadistica.mAgrupacion1 = String.Empty
            GeneralEstadistica.mAgrupacion2 = String.Empty
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Packs the SQL fragments and all filter values into one DataEstadisticaCantidadesMeses
    ''' argument and runs ObtenerEstadisticaCantidadesMeses through ExpertisApp.ExecuteTask. It is
    ''' Overridable, so a derived screen can supply its data differently.
    ''' </summary>
    Protected Overridable Function ObtenerEstadistica(ByVal strSelect As String, _
     ByVal strCampoATotalizar As String, ByVal strGroupBy As String, ByVal strOrder As String) As System.Data.DataTable
        ' Empty text boxes go through as empty strings, and an empty year 2 becomes 0 through Nz.
        ' Year 1 and the yes/no combos are converted with CInt/CType, so they need a value.
        Dim op As New FacturaVentaCabecera.DataEstadisticaCantidadesMeses(strSelect, strCampoATotalizar, _
            Me.advIDTipo.Text, advIDFamilia.Text, advIDSubFamilia.Text, advIDArticulo.Text, _
            Me.advIDCliente.Text, Me.advGrupoCliente.Text, advIDMercado.Text, txtProvincia.Text, _
            advIDZona.Text, advIDCentroGestion.Text, advIDPais.Text, _
            CInt(cbxCEE.Value), CType(cbxExtranjero.Value, enumBoolean), _
            CInt(cbxAño1.Value), CInt(Nz(cbxAño2.Value, 0)), CInt(cbxEmpresaGrupo.Value), strGroupBy, strOrder)

        Return ExpertisApp.ExecuteTask(Of _
            FacturaVentaCabecera.DataEstadisticaCantidadesMeses, DataTable) _
            (AddressOf FacturaVentaCabecera.ObtenerEstadisticaCantidadesMeses, op)
    End Function

    ''' <summary>
    ''' Quantity mode hides the currency choice because the QInterna expression does not use it.
    ''' </summary>
    Private Sub optCantidad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optCantidad.Click
        Me.optImporteNeto.Checked = False
        Me.optImporteBruto.Checked = False
        Me.lblAbrMoneda.Visible = False
        Me.pnlMonedas.Visible = False
    End Sub

    Private Sub optImporteNeto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optImporteNeto.Click
        ' Acts only while optMonedaB is hidden: it unchecks quantity, selects currency A and shows
        ' the currency panel.
        If Not Me.optMonedaB.Visible Then
            Me.optCantidad.Checked = False
            Me.lblMonedaA.Visible = True
            Me.lblMonedaB.Visible = False
            Me.optMonedaA.Checked = True
            Me.lblAbrMoneda.Visible = True
            Me.pnlMonedas.Visible = True
        End If
    End Sub

    Private Sub optImporteBruto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles optImporteBruto.Click
        ' Acts only while optMonedaA is hidden: it unchecks net amount, shows both currency
        ' options with A selected and shows the panel.
        If Not Me.optMonedaA.Visible Then
            Me.optImporteNeto.Checked = False
            Me.optMonedaA.Visible = True
            Me.lblMonedaA.Visible = True
            Me.lblMonedaB.Visible = False
            Me.optMonedaA.Checked = True
            Me.optMonedaB.Visible = True
            Me.lblAbrMoneda.Visible = True
            Me.pnlMonedas.Visible = True
        End If
    End Sub

#End Region

    Private Sub advIDFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIDFamilia.SetPredefinedFilter
        ' Narrows the family lookup to the entered type, if any.
        If Me.advIDTipo.TextLength > 0 Then e.Filter.Add(New StringFilterItem("IdTipo", FilterOperator.Equal, Me.advIDTipo.Text))
    End Sub

    Private Sub advIDSubFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles advIDSubFamilia.SetPredefinedFilter
        ' The subfamily lookup is narrowed by type and by family, each only when filled.
        If Me.advIDTipo.TextLength > 0 Then e.Filter.Add(New StringFilterItem("IdTipo", FilterOperator.Equal, Me.advIDTipo.Text))
        If Me.advIDFamilia.TextLength > 0 Then e.Filter.Add(New StringFilterItem("IdFamilia", FilterOperator.Equal, Me.advIDFamilia.Text))
    End Sub

    ''' <summary>
    ''' Only one currency label is visible at a time, and its text is refreshed from the currency
    ''' loaded at start.
    ''' </summary>
    Private Sub optMonedaA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optMonedaA.Click
        Me.optMonedaA.Checked = True
        Me.lblMonedaA.Visible = True
        Me.lblMonedaA.Text = " -  " & Me.mMonedaA.Texto
        Me.lblMonedaB.Visible = False
    End Sub
    Private Sub optMonedaB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optMonedaB.Click
        Me.optMonedaB.Checked = True
        Me.lblMonedaB.Visible = True
        Me.lblMonedaB.Text = " -  " & Me.mMonedaB.Texto
        Me.lblMonedaA.Visible = False
    End Sub

    ''' <summary>
    ''' Year 2 is available only once year 1 is set. Clearing year 1 also sets year 2 to DBNull, so
    ''' the Nz in ObtenerEstadistica passes 0 for it.
    ''' </summary>
    Private Sub cbxAño1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxAño1.ValueChanged
        If Length(cbxAño1.Value) = 0 Then cbxAño2.Value = DBNull.Value
        cbxAño2.Enabled = Length(cbxAño1.Value) > 0
    End Sub

End Class
