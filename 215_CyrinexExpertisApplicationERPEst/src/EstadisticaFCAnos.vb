' Builds a month-by-month purchase invoice statistic for one year or two, grouped by a report type
' the user picks, and shows it in a grid and in reports. Load fills the combos, reads the report
' types into the shared GeneralEstadistica.dtTiposInformes, reads both currencies and then sets
' default filters. On each query the row for the chosen type supplies the select, group-by and
' order-by text, which go to ObtenerEstadistica together with the column to total and every
' filter. The grid's monthly totals then fill the text boxes. The EFCAD report asks for two
' groupings, which it reads from GeneralEstadistica.mAgrupacion1 and mAgrupacion2, and builds its
' own data; every other report only receives the filter values as formulas.
Option Compare Text

#Region " Imports "

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
#End Region

''' <summary>
''' Text comparison makes every string equality below case-insensitive, including e.Alias = "EFCAD"
''' and the comparison of cbxTipo.Value with the Proveedor type name.
''' </summary>
Public Class EstadisticaFCAnos

#Region " Campos "

    ''' <summary>
    ''' Currency for the A amounts, loaded once on Load; its Texto feeds lblMonedaA and the report's
    ''' Moneda formula, and its Abreviatura feeds lblAbrMoneda.
    ''' </summary>
    Private mMonedaA As MonedaInfo
    ''' <summary>
    ''' Currency for the B amounts; it is used only when optMonedaB is checked, for lblMonedaB and
    ''' the Moneda formula.
    ''' </summary>
    Private mMonedaB As MonedaInfo

#End Region

#Region " Inicialización de la nueva Instancia "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent() 

    End Sub

#End Region

#Region " Métodos de CIMnto "

    ''' <summary>
    ''' The order of these calls matters. LoadValores reads the table that LoadTiposInforme fills
    ''' and the currency that LoadMonedasInfo reads, and InitFilterCriteria assigns values to combos
    ''' whose data sources LoadEnums has just set. The DesignMode guard keeps these data calls from
    ''' running inside the designer.
    ''' </summary>
    Private Sub EstadisticaFCAños_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Me.DesignMode Then
            CommonMembers.RellenarComboAños(cbxAño1)
            CommonMembers.RellenarComboAños(cbxAño2)
            LoadTiposInforme()
            LoadMonedasInfo()
            LoadEnums()
            LoadFormatGrid()
            LoadValores()
            InitFilterCriteria()
        End If
    End Sub

    Private Sub LoadTiposInforme()
        ' The table is kept in the shared GeneralEstadistica member, so LoadValores and the later
        ' ObtenerIDConTipo lookups work on the same rows the combo shows.
        GeneralEstadistica.dtTiposInformes = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf FacturaCompraCabecera.ObtenerEstadisticaFCTipos, Nothing)
        cbxTipo.DataSource = GeneralEstadistica.dtTiposInformes
    End Sub

    Private Sub LoadMonedasInfo()
        ' Both currencies are fetched with the same Date.MinValue argument and are not refreshed
        ' until the form loads again.
        mMonedaA = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, Date.MinValue)
        mMonedaB = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaB, Date.MinValue)
    End Sub

    Private Sub LoadEnums()
        ' Each yes/no/all combo has its own EnumData, so each keeps its own choice.
        cbxExtranjero.DataSource = New EnumData("enumBoolean")
        cbxCEE.DataSource = New EnumData("enumBoolean")

        ' This combo is only shown when the chosen type is Proveedor (see cbxTipo_ValueChanged),
        ' but it keeps its value while hidden.
        cbxEmpresaGrupo.DataSource = New EnumData("enumBoolean")
    End Sub

    ''' <summary>
    ''' Bold style goes on every other month (January, March, May, July, September, November), for
    ''' both the first-year column and the matching column with suffix 2.
    ''' </summary>
    Private Sub LoadFormatGrid()
        Grid.Columns("SEnero").CellStyle = Grid.FormatStyles("FSNegrita")
        Grid.Columns("SEnero2").CellStyle = Grid.FormatStyles("FSNegrita")

        Grid.Columns("SMarzo").CellStyle = Grid.FormatStyles("FSNegrita")
        Grid.Columns("SMarzo2").CellStyle = Grid.FormatStyles("FSNegrita")

        Grid.Columns("SMayo").CellStyle = Grid.FormatStyles("FSNegrita")
        Grid.Columns("SMayo2").CellStyle = Grid.FormatStyles("FSNegrita")

        Grid.Columns("SJulio").CellStyle = Grid.FormatStyles("FSNegrita")
        Grid.Columns("SJulio2").CellStyle = Grid.FormatStyles("FSNegrita")

        Grid.Columns("SSeptiembre").CellStyle = Grid.FormatStyles("FSNegrita")
        Grid.Columns("SSeptiembre2").CellStyle = Grid.FormatStyles("FSNegrita")

        Grid.Columns("SNoviembre").CellStyle = Grid.FormatStyles("FSNegrita")
        Grid.Columns("SNoviembre2").CellStyle = Grid.FormatStyles("FSNegrita")
    End Sub

    Private Sub LoadValores()
        ' With no report types, cbxTipo stays empty and QueryExecuting will refuse to run until
        ' the user picks one.
        If Not GeneralEstadistica.dtTiposInformes Is Nothing AndAlso GeneralEstadistica.dtTiposInformes.Rows.Count > 0 Then
            cbxTipo.Value = GeneralEstadistica.dtTiposInformes.Rows(0)("Tipo")
        End If

        ' The abbreviation is always currency A's; choosing currency B later does not change this
        ' label.
        lblAbrMoneda.Text = mMonedaA.Abreviatura
    End Sub

    ''' <summary>
    ''' Shared by Load and FilterCleared, so clearing the filter restores the same defaults:
    ''' currency A, totals by amount, every yes/no combo at All and the current year. Setting
    ''' cbxAño1 also fires cbxAño1_ValueChanged, which enables cbxAño2; cbxAño2's own value is not
    ''' reset here.
    ''' </summary>
    Private Sub InitFilterCriteria()
        'Moneda A,B
        optMonedaA.Checked = True
        lblMonedaA.Visible = True
        lblMonedaA.Text = " -  " & mMonedaA.Texto
        lblMonedaB.Visible = False

        'Total Importe
        optImporte.Checked = True
        lblAbrMoneda.Visible = True
        pnlMonedas.Visible = True

        'ExtranJero
        cbxExtranjero.Value = enumBoolean.All

        'CEE
        cbxCEE.Value = enumBoolean.All

        'Año
        cbxAño1.Value = Date.Today.Year

        'Empresa Grupo
        cbxEmpresaGrupo.Value = enumBoolean.All
    End Sub

#End Region

#Region "Métodos de Datos "

    Private Sub EstadisticaFCAños_QueryExecuting(ByVal sender As System.Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' A missing type or year cancels the query with a message, and the grid keeps whatever
        ' data it already had.
        If Length(cbxTipo.Value) = 0 Then
            ExpertisApp.GenerateMessage("Es necesario seleccionar un tipo de informe.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            cbxTipo.Focus()
            e.Cancel = True

        ElseIf Length(cbxAño1.Value) = 0 Then
            ExpertisApp.GenerateMessage("Es necesario seleccionar un Año.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            e.Cancel = True

        Else
            Dim strCampoATotalizar As String = String.Empty
            Dim dt As DataTable

            ' Recojo el Select y el Group By , para comprobar que tipo de información ha querido el usuario de la estadística.
            Dim dr() As DataRow = GeneralEstadistica.ObtenerIDConTipo(CType(cbxTipo.Value, String))
            ' Only the first matching row is used. Example: a row with ID "T.Cod", Descripcion
            ' "T.Nom", GroupBy "T.Cod,T.Nom" gives the select "T.Cod AS ID1,T.Nom AS Desc1", and
            ' the grid's ID1 and Desc1 columns rely on these aliases.
            Dim strSelect As String = dr(0).Item("ID") & " AS ID1," & dr(0).Item("Descripcion") & " AS Desc1"
            Dim strGroupBy As String = dr(0).Item("GroupBy")
            Dim strOrder As String = dr(0).Item("OrderBy")

            ' Selecciono si quiere que el total se realice por cantidad o por importe.
            If optImporte.Checked Then
                If optMonedaA.Checked Then
                    strCampoATotalizar = "tbFacturaCompraLinea.ImporteA"
                Else
                    strCampoATotalizar = " tbFacturaCompraLinea.ImporteB"
                End If
            Else
                strCampoATotalizar = "tbFacturaCompraLinea.Cantidad"
            End If

            'Obtiene la información con el Select desde el Select.
            dt = ObtenerEstadistica(strSelect, strCampoATotalizar, strGroupBy, strOrder)

            ' The grid is rebound with fresh data on every query; the monthly totals are read from
            ' it later in QueryExecuted.
            Grid.DataSource = dt

        End If

        ' This runs after both branches above, cancelled ones included, and adds the group-company
        ' choice to the framework's own filter. ObtenerEstadistica has already been handed the
        ' same value directly.
        If cbxEmpresaGrupo.Value <> enumBoolean.All Then
            e.Filter.Add("EmpresaGrupo", FilterOperator.Equal, cbxEmpresaGrupo.Value)
        End If
    End Sub

    ''' <summary>
    ''' Each text box gets the sum of one grid column over all rows. Every month is totalled for the
    ''' first year, but only the yearly total (STotalLinea2) is totalled for the second.
    ''' </summary>
    Private Sub EstadisticaFCAños_QueryExecuted(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles Me.QueryExecuted
        With Grid

            'CARGAMOS LAS CANTIDADES Y/O IMPORTES DEL 1º AÑO
            'Colocando el total en cada caja de texto.
            txtEnero.value = .GetTotal(.Columns("SEnero"), Janus.Windows.GridEX.AggregateFunction.Sum)
            txtFebrero.value = .GetTotal(.Columns("SFebrero"), Janus.Windows.GridEX.AggregateFunction.Sum)
            txtMarzo.value = .GetTotal(.Columns("SMarzo"), Janus.Windows.GridEX.AggregateFunction.Sum)
            txtAbril.value = .GetTotal(.Columns("SAbril"), Janus.Windows.GridEX.AggregateFunction.Sum)
            txtMayo.value = .GetTotal(.Columns("SMayo"), Janus.Windows.GridEX.AggregateFunction.Sum)
            txtJunio.value = .GetTotal(.Columns("SJunio"), Janus.Windows.GridEX.AggregateFunction.Sum)
            txtJulio.value = .GetTotal(.Columns("SJulio"), Janus.Windows.GridEX.AggregateFunction.Sum)
            txtAgosto.value = .GetTotal(.Columns("SAgosto"), Janus.Windows.GridEX.AggregateFunction.Sum)
            txtSeptiembre.value = .GetTotal(.Columns("SSeptiembre"), Janus.Windows.GridEX.AggregateFunction.Sum)
            txtOctubre.value = .GetTotal(.Columns("SOctubre"), Janus.Windows.GridEX.AggregateFunction.Sum)
            txtNoviembre.value = .GetTotal(.Columns("SNoviembre"), Janus.Windows.GridEX.AggregateFunction.Sum)
            txtDiciembre.value = .GetTotal(.Columns("SDiciembre"), Janus.Windows.GridEX.AggregateFunction.Sum)
            txtTotal.value = .GetTotal(.Columns("STotalLinea"), Janus.Windows.GridEX.AggregateFunction.Sum)

            'CARGAMOS LAS CANTIDADES Y/O IMPORTES DEL 2º AÑO:
            txtTotal2.Value = .GetTotal(.Columns("STotalLinea2"), Janus.Windows.GridEX.AggregateFunction.Sum)
        End With
    End Sub

    ''' <summary>
    ''' Clearing the filter goes back to the same defaults that Load sets.
    ''' </summary>
    Private Sub EstadisticaAVAños_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        InitFilterCriteria()
    End Sub

    Private Sub cbxTipo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxTipo.ValueChanged
        ' The group-company filter only appears for the Proveedor report type; because of text
        ' comparison, "proveedor" would match too.
        cbxEmpresaGrupo.Visible = (cbxTipo.Value = GetType(Proveedor).Name)
        lblEmpresaGrupo.Visible = cbxEmpresaGrupo.Visible
    End Sub

#End Region

#Region " Métodos del Reporte "

    ''' <summary>
    ''' The EFCAD report builds its own data source from two user-chosen groupings and opens itself.
    ''' Every other report keeps the framework's data and only gets the filter values as formulas.
    ''' </summary>
    Private Sub EstadisticaFCAños_SetReportDesignObjects(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportDesignObjectsEventArgs) Handles Me.SetReportDesignObjects

        Try
            If e.Alias = "EFCAD" Then
                ' The dialog is disposed right after ShowDialog because only its result is needed.
                ' The chosen groupings are then read from GeneralEstadistica.mAgrupacion1 and
                ' mAgrupacion2.
                Dim frm As New frmSelAgrupacion
                Dim resultado As DialogResult = frm.ShowDialog()
                frm.Dispose()
                If resultado = DialogResult.OK Then
                    Dim report As New Report("EFCAD")

                    ' The heading joins both groupings in upper case, e.g. "FAMILIA y PROVEEDOR".
                    report.Formulas("TipoInforme").Text = UCase(GeneralEstadistica.mAgrupacion1) & " y " & UCase(GeneralEstadistica.mAgrupacion2)

                    'Carga de los criterios utilizados para el informe
                    If advIDTipo.TextLength > 0 Then
                        report.Formulas("Tipo").Text = advIDTipo.Text
                    End If
                    If advIDFamilia.TextLength > 0 Then
                        report.Formulas("Familia").Text = advIDFamilia.Text
                    End If
                    If advIDProveedor.TextLength > 0 Then
                        report.Formulas("Proveedor").Text = advIDProveedor.Text
                    End If
                    If advIDArticulo.TextLength > 0 Then
                        report.Formulas("Articulo").Text = advIDArticulo.Text
                    End If
                    If advIDPais.TextLength > 0 Then
                        report.Formulas("Pais").Text = advIDPais.Text
                    End If
                    If txtProvincia.TextLength > 0 Then
                        report.Formulas("Provincia").Text = txtProvincia.Text
                    End If
                    If advIDZona.TextLength > 0 Then
                        report.Formulas("Zona").Text = advIDZona.Text
                    End If
                    If advIDMercado.TextLength > 0 Then
                        report.Formulas("Mercado").Text = advIDMercado.Text
                    End If
                    If cbxAño1.TextLength > 0 Then
                        report.Formulas("Año").Text = cbxAño1.Text
                    End If

                    If optMonedaA.Checked Then
                        report.Formulas("Moneda").Text = mMonedaA.Texto
                    Else
                        report.Formulas("Moneda").Text = mMonedaB.Texto
                    End If

                    If cbxEmpresaGrupo.Value <> enumBoolean.All Then
                        report.Formulas("EmpresaGrupo").Text = cbxEmpresaGrupo.Text
                    End If

                    If cbxCEE.Value <> enumBoolean.All Then
                        report.Formulas("CEE").Text = cbxCEE.Text
                    End If

                    If cbxExtranjero.Value <> enumBoolean.All Then
                        report.Formulas("Extranjero").Text = cbxExtranjero.Text
                    End If

                    'LLAMADA A LA FUNCION GENERACION reporte en la que se obtiene el sql y se manda al reporte...
                    Dim strCampoATotalizar As String = String.Empty
                    Dim drFilaSelect() As DataRow

                    ' The two grouping rows are merged into one query. The first supplies
                    ' ID1/Desc1 and the second ID2/Desc2, and their group-by and order-by texts
                    ' are joined with a comma, first grouping first, e.g. "A,B" for the group-by.
                    drFilaSelect = GeneralEstadistica.ObtenerIDConTipo(GeneralEstadistica.mAgrupacion1)
                    Dim strSelect As String = drFilaSelect(0).Item("ID") & " AS ID1," & drFilaSelect(0).Item("Descripcion") & " AS Desc1"
                    Dim strGroupBy As String = drFilaSelect(0).Item("GroupBy")
                    Dim strOrder As String = drFilaSelect(0).Item("OrderBy")

                    drFilaSelect = GeneralEstadistica.ObtenerIDConTipo(GeneralEstadistica.mAgrupacion2)

                    strSelect = strSelect & "," & drFilaSelect(0).Item("ID") & " AS ID2," & drFilaSelect(0).Item("Descripcion") & " AS Desc2"
                    strGroupBy = strGroupBy & "," & drFilaSelect(0).Item("GroupBy")
                    strOrder = strOrder & "," & drFilaSelect(0).Item("OrderBy")

                    'Selecciono si quiere que el total se realice por cantidad o por importe.
                    If optImporte.Checked Then
                        If optMonedaA.Checked Then
                            strCampoATotalizar = "tbFacturaCompraLinea.ImporteA"
                        Else
                            strCampoATotalizar = " tbFacturaCompraLinea.ImporteB"
                        End If
                    Else
                        strCampoATotalizar = "tbFacturaCompraLinea.Cantidad"
                    End If

                    ' The same filters the grid uses apply here; only the select, group-by and
                    ' order-by differ.
                    report.DataSource = ObtenerEstadistica(strSelect, strCampoATotalizar, strGroupBy, strOrder)

                    ' Cierra el frmSelAgrupacion, loque hace que se acabe la función de DocumentText 
                    e.Cancel = True
                    GeneralEstadistica.mAgrupacion1 = String.Empty
                    GeneralEstadistica.mAgrupacion2 = String.Empty
                    ExpertisApp.OpenReport(report)
                Else
                    ' If the dialog is cancelled, no report is shown at all.
                    e.Cancel = True
                    Exit Sub
                End If
            Else
                'Carga de los criterios utilizados para el informe
                If advIDTipo.TextLength > 0 Then
                    e.Formulas("Tipo").Text = advIDTipo.Text
                End If
                If advIDFamilia.TextLength > 0 Then
                    e.Formulas("Familia").Text = advIDFamilia.Text
                End If
                If advIDProveedor.TextLength > 0 Then
                    e.Formulas("Proveedor").Text = advIDProveedor.Text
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
                If cbxAño1.TextLength > 0 Then
                    e.Formulas("Año").Text = cbxAño1.Text
                End If

                If optMonedaA.Checked Then
                    e.Formulas("Moneda").Text = mMonedaA.Texto
                Else
                    e.Formulas("Moneda").Text = mMonedaB.Texto
                End If

                If cbxEmpresaGrupo.Value <> enumBoolean.All Then
                    e.Formulas("EmpresaGrupo").Text = cbxEmpresaGrupo.Text
                End If

                If cbxCEE.Value <> enumBoolean.All Then
                    e.Formulas("CEE").Text = cbxCEE.Text
                End If

                If cbxExtranjero.Value <> enumBoolean.All Then
                    e.Formulas("Extranjero").Text = cbxExtranjero.Text
                End If

                e.Formulas("TipoInforme").Text = cbxTipo.Text
            End If

        Catch ex As Exception
            ' Any error cancels the report and clears the shared groupings, so a failed run leaves
            ' no grouping behind for the next attempt. Only the exception message is shown.
            e.Cancel = True
            GeneralEstadistica.mAgrupacion1 = String.Empty
            GeneralEstadistica.mAgrupacion2 = String.Empty
            MessageBox.Show(ex.Message)
        End Try

    End Sub

#End Region

#Region " Métodos No Génericos "

    ''' <summary>
    ''' Collects every filter control into one request object and runs the month statistic as a
    ''' task. It is overridable so a derived form can change how the data is fetched. Nz turns an
    ''' empty second year into 0, while the first year, type and yes/no values are cast as they are.
    ''' </summary>
    Protected Overridable Function ObtenerEstadistica(ByVal strSelect As String, ByVal strCampoATotalizar As String, ByVal strGroupBy As String, ByVal strOrder As String) As DataTable
        Dim odata As New FacturaCompraCabecera.DataEstadisticaCantidadesMeses( _
                strSelect, _
                strCampoATotalizar, _
                advIDTipo.Text, _
                advIDFamilia.Text, _
                advIDArticulo.Text, _
                advIDProveedor.Text, _
                advIDMercado.Text, _
                txtProvincia.Text, _
                advIDZona.Text, _
                advIDPais.Text, _
                CType(cbxCEE.Value, enumBoolean), _
                CType(cbxExtranjero.Value, enumBoolean), _
                CType(cbxAño1.Value, Integer), _
                CType(Nz(cbxAño2.Value, 0), Integer), _
                CType(cbxEmpresaGrupo.Value, enumBoolean), _
                strGroupBy, _
                strOrder)

        Return ExpertisApp.ExecuteTask(Of FacturaCompraCabecera.DataEstadisticaCantidadesMeses, DataTable)(AddressOf FacturaCompraCabecera.ObtenerEstadisticaCantidadesMeses, odata)
    End Function

    ''' <summary>
    ''' Totalling by quantity hides the currency choice and its abbreviation, since quantities have
    ''' no currency.
    ''' </summary>
    Private Sub optCantidad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCantidad.Click
        optImporte.Checked = False
        lblAbrMoneda.Visible = False
        pnlMonedas.Visible = False
    End Sub

    Private Sub optImporte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optImporte.Click
        ' The reset back to Importe with currency A happens only while optMonedaB is not visible;
        ' otherwise the click changes nothing here.
        If Not optMonedaB.Visible Then
            optImporte.Checked = True
            optMonedaA.Checked = True
            lblMonedaB.Visible = False
            lblAbrMoneda.Visible = True
            pnlMonedas.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Restricts the family lookup to families of the chosen type when a type is entered; with no
    ''' type, every family is offered.
    ''' </summary>
    Private Sub advIDFamilia_SetPredefinedFilter(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIDFamilia.SetPredefinedFilter
        If advIDTipo.TextLength > 0 Then
            e.Filter.Add(New Cyrinex.Expertis.Engine.StringFilterItem("IdTipo", FilterOperator.Equal, advIDTipo.Text))
        End If
    End Sub

    ''' <summary>
    ''' Shows currency A's description next to its option and hides currency B's.
    ''' </summary>
    Private Sub optMonedaA_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optMonedaA.Click
        optMonedaA.Checked = True
        lblMonedaA.Visible = True
        lblMonedaB.Visible = False
        lblMonedaA.Text = " -  " & mMonedaA.Texto
    End Sub

    ''' <summary>
    ''' Shows currency B's description; lblMonedaA is left as it was.
    ''' </summary>
    Private Sub optMonedaB_Click1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optMonedaB.Click
        optMonedaB.Checked = True
        optMonedaA.Checked = False
        lblMonedaB.Visible = True
        lblMonedaB.Text = " -  " & mMonedaB.Texto
    End Sub

    ''' <summary>
    ''' The second year only makes sense with a first. Clearing cbxAño1 clears cbxAño2 to DBNull,
    ''' which ObtenerEstadistica turns into 0, and disables it until a first year is chosen again.
    ''' </summary>
    Private Sub cbxAño1_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbxAño1.ValueChanged
        If Length(cbxAño1.Value) = 0 Then
            cbxAño2.Value = DBNull.Value
        End If
        cbxAño2.Enabled = Length(cbxAño1.Value) > 0
    End Sub

#End Region

End Class
