' Lets the user pick an operator, lists that operator's performance evaluations in a grid, and
' charts one evaluation against the factor limits and the evaluations of an oficio. Load runs
' LoadForm and then LoadParam. When the caller passes an operator and an evaluation, LoadParam
' fills the grid and opens the matching row. CargarGrafico builds a four-table DataSet, and the
' chart control renders it. The field MIDOficio is shared by LoadParam, the oficio combo and
' CargarGrafico, and it decides which oficio the chart compares against. Running a query or
' clearing the filter resets the form through LoadGraphic. The Print2 command turns the chart into
' a report preview.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.RH
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Infragistics.Windows.Reporting
Imports Cyrinex.Expertis.Engine.UI


Public Class CIEvaluacionDesempeno
    ''' <summary>
    ''' When non-empty, this oficio replaces the selected grid row's IDOficio as the comparison
    ''' oficio. It is set from the caller's parameters or from the oficio combo.
    ''' </summary>
    Private MIDOficio As String

#Region " Carga del formulario "
    ''' <summary>
    ''' Hides four standard toolbar commands and keeps the chart hidden until an evaluation is
    ''' charted. It runs before LoadParam in the Load handler.
    ''' </summary>
    Private Sub LoadForm()
        UiCommandManager1.CommandBars(0).Commands.Item("ShowFilterPanel").Visible = Janus.Windows.UI.InheritableBoolean.False
        UiCommandManager1.CommandBars(0).Commands.Item("Print").Visible = Janus.Windows.UI.InheritableBoolean.False
        UiCommandManager1.CommandBars(0).Commands.Item("Export").Visible = Janus.Windows.UI.InheritableBoolean.False
        UiCommandManager1.CommandBars(0).Commands.Item("ExecuteActions").Visible = Janus.Windows.UI.InheritableBoolean.False
        CtrlGraficoEval1.Visible = False
        Me.Execute()

    End Sub

    ''' <summary>
    ''' Does nothing unless both IDOperario and IDEvaluacion are passed. Once they are, it also
    ''' reads Fecha and OficioOperario from the table without checking for them.
    ''' </summary>
    Private Sub LoadParam()
        If Params IsNot Nothing Then
            Dim hs As Hashtable = Params
            If hs.ContainsKey("IDOperario") AndAlso hs.ContainsKey("IDEvaluacion") Then
                AdvOperario.Value = hs("IDOperario")
                CtrlGraficoEval1.ULblDescOperario.Text = ULblDescOperario.Text
                CtrlGraficoEval1.ULblFechaEvaluacion.Text = CType(hs("Fecha"), Date).ToShortDateString
                CtrlGraficoEval1.ULblOficioOperario.Text = CStr(hs("OficioOperario"))

                ' If IDOficio is absent or empty, MIDOficio stays empty, and the chart uses the
                ' oficio of the chosen grid row.
                If hs.ContainsKey("IDOficio") AndAlso Length(hs("IDOficio")) > 0 Then
                    MIDOficio = CStr(hs("IDOficio"))
                End If
                If hs.ContainsKey("TodosOficios") AndAlso hs("TodosOficios") = True Then
                    CtrlGraficoEval1.CmbOficios.Visible = True
                    CtrlGraficoEval1.ULblOficio.Visible = False
                    ' cargar el combo con todos los oficios con eval de desempeño
                    Dim Filtro As New Filter
                    Filtro.Add("IDEmpresa", FilterOperator.Equal, hs("IDEmpresa"))
                    Filtro.Add("EvalDesempeño", FilterOperator.Equal, 1)
                    ' Lists only the company's oficios that have EvalDesempeño = 1.
                    Me.CtrlGraficoEval1.CmbOficios.DataSource = New Oficio().Filter(Filtro)
                    ' Preselects the passed oficio, or else the first item in the list.
                    If Length(MIDOficio) > 0 Then
                        CtrlGraficoEval1.CmbOficios.Value = MIDOficio
                    Else
                        CtrlGraficoEval1.CmbOficios.SelectedIndex = 0
                    End If
                    ' The handler is attached only after the initial value is set, so that
                    ' preselection does not trigger a recharge.
                    AddHandler CtrlGraficoEval1.CmbOficios.ValueChanged, AddressOf CambioOficio
                Else
                    CtrlGraficoEval1.CmbOficios.Visible = False
                    CtrlGraficoEval1.ULblOficio.Visible = True
                End If

                ' Calls the Validated handler directly so the grid is filled with the operator's
                ' evaluations right away.
                AdvOperario_Validated(Me, New System.EventArgs)
                If Not CType(GrdEvaluacion.DataSource, DataTable) Is Nothing AndAlso CType(GrdEvaluacion.DataSource, DataTable).Rows.Count > 0 Then
                    ' Moves the current grid row through each record and charts the first one
                    ' whose IDEvaluacion matches the parameter, just as a double-click would. If
                    ' nothing matches, no chart is shown.
                    For icont As Integer = 0 To CType(GrdEvaluacion.DataSource, DataTable).Rows.Count - 1
                        GrdEvaluacion.Row = icont
                        If GrdEvaluacion.GetValue("IDEvaluacion") = hs("IDEvaluacion") Then
                            GrdEvaluacion_DoubleClick(GrdEvaluacion, New System.EventArgs)
                            Exit For
                        End If
                    Next
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Recharts the current grid row against the oficio just chosen in the combo.
    ''' </summary>
    Private Sub CambioOficio(ByVal sender As System.Object, ByVal e As System.EventArgs)
        MIDOficio = CtrlGraficoEval1.CmbOficios.Value
        Me.CargarGrafico()
    End Sub
#End Region

#Region " Funciones "
    ''' <summary>
    ''' Returns the form to its search state: the filter panel is visible, the chart is hidden, and
    ''' the operator and evaluation list are cleared.
    ''' </summary>
    Private Sub LoadGraphic()
        FilterPanel.Visible = True
        CtrlGraficoEval1.Visible = False
        AdvOperario.Value = Nothing
        AdvOperario.Text = String.Empty
        ULblDescOperario.Text = String.Empty
        GrdEvaluacion.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Does nothing when the grid has no current row. The order of the tables added matters,
    ''' because the minimum-factor task reads the maximum-factor table by name.
    ''' </summary>
    Private Sub CargarGrafico()

        If GrdEvaluacion.Row >= 0 Then
            FilterPanel.Visible = False
            CtrlGraficoEval1.Visible = False

            Dim mFiltro As Filter
            Dim mDataSet As New DataSet("DatosGrafico")
            Dim mGraph As New Cyrinex.Expertis.Business.RH.Graphics

            ' Maximum factor values for the company of the selected evaluation.
            mDataSet.Tables.Add(ExpertisApp.ExecuteTask(Of String, DataTable) _
                              (AddressOf Cyrinex.Expertis.Business.RH.Graphics.ObtenerFactoresMaximos, GrdEvaluacion.GetValue("IDEmpresa")))

            ' The selected evaluation's own data, keyed by evaluation id and company.
            Dim mData As New Cyrinex.Expertis.Business.RH.Graphics.DataObtenerEvalOper(CInt(GrdEvaluacion.GetValue("IDEvaluacion")), GrdEvaluacion.GetValue("IDEmpresa"))

            mDataSet.Tables.Add(ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.RH.Graphics.DataObtenerEvalOper, DataTable) _
                              (AddressOf Cyrinex.Expertis.Business.RH.Graphics.ObtenerEvalOperario, mData))

            mFiltro = New Filter
            mFiltro.Add("IDEmpresa", FilterOperator.Equal, GrdEvaluacion.GetValue("IDEmpresa"))

            ' Picks the comparison oficio. For example, with MIDOficio empty and a row IDOficio of
            ' "A", the filter and the label both use "A". If MIDOficio were "B", both would use
            ' "B". Rows(0) expects the oficio to exist.
            If Length(MIDOficio) = 0 Then
                mFiltro.Add("IDOficio", FilterOperator.Equal, GrdEvaluacion.GetValue("IDOficio"))
                CtrlGraficoEval1.ULblOficio.Text = New Oficio().SelOnPrimaryKey(GrdEvaluacion.GetValue("IDOficio")).Rows(0).Item("DescOficio")
            Else
                mFiltro.Add("IDOficio", FilterOperator.Equal, MIDOficio)
                CtrlGraficoEval1.ULblOficio.Text = New Oficio().SelOnPrimaryKey(MIDOficio).Rows(0).Item("DescOficio")
            End If

            ' Tables("FactorMax") gives Nothing unless the first task returned a table with that
            ' name.
            Dim mData1 As New Cyrinex.Expertis.Business.RH.Graphics.DataFactMinOficio(IIf(Length(MIDOficio) = 0, GrdEvaluacion.GetValue("IDOficio"), MIDOficio), GrdEvaluacion.GetValue("IDEmpresa"), mDataSet.Tables("FactorMax"))

            mDataSet.Tables.Add(ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.RH.Graphics.DataFactMinOficio, DataTable) _
                              (AddressOf Cyrinex.Expertis.Business.RH.Graphics.ObtenerFactoresMinimosOficio, mData1))

            ' Evaluations of the comparison oficio within the same company.
            mDataSet.Tables.Add(ExpertisApp.ExecuteTask(Of Filter, DataTable) _
                              (AddressOf Cyrinex.Expertis.Business.RH.Graphics.ObtenerEvalOficio, mFiltro))

            ' The control is made visible before the chart is built, and the chart is then
            ' refreshed and laid out again with the new data.
            CtrlGraficoEval1.Visible = True
            CtrlGraficoEval1.BuildGraphic(mDataSet)
            Me.CtrlGraficoEval1.CtrlGraphic1.ChartGraphic.Refresh()
            Me.CtrlGraficoEval1.CtrlGraphic1.ChartGraphic.DataSourceRefresh()
            CtrlGraficoEval1.CtrlGraphic1.ChartGraphic.UpdateLayout()
        End If
    End Sub
#End Region

#Region " Manejadores "

    ''' <summary>
    ''' Clearing the filter discards the current operator, evaluation list and chart.
    ''' </summary>
    Private Sub CIEvaluacionDesempeño_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        LoadGraphic()
    End Sub

    Private Sub CIEvaluacionDesempeño_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadForm()
        LoadParam()
    End Sub

    ''' <summary>
    ''' Each new query resets the form before results load.
    ''' </summary>
    Private Sub CIEvaluacionDesempeño_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        LoadGraphic()
    End Sub

    Private Sub GrdEvaluacion_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdEvaluacion.DoubleClick
        Me.CargarGrafico()
    End Sub

#End Region

#Region " Manejadores "

    ''' <summary>
    ''' Reloads the evaluation list from the IDOperario of the first selected row, or empties it
    ''' when nothing is selected.
    ''' </summary>
    Private Sub AdvOperario_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvOperario.SelectionChanged
        If Not e.Selected Is Nothing Then
            GrdEvaluacion.DataSource = ExpertisApp.ExecuteTask(Of String, DataTable) _
                                        (AddressOf Cyrinex.Expertis.Business.RH.Graphics.ObtenerEvaluaciones, e.Selected.Rows(0).Item("IDOperario"))
        Else
            GrdEvaluacion.DataSource = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Also called from LoadParam. An empty operator value clears the grid instead of querying.
    ''' </summary>
    Private Sub AdvOperario_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvOperario.Validated
        If Length(AdvOperario.Value) > 0 Then
            GrdEvaluacion.DataSource = ExpertisApp.ExecuteTask(Of String, DataTable) _
                                        (AddressOf Cyrinex.Expertis.Business.RH.Graphics.ObtenerEvaluaciones, CStr(AdvOperario.Value))
        Else
            GrdEvaluacion.DataSource = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Pressing Tab in the grid charts the current row, as a double-click does.
    ''' </summary>
    Private Sub GrdEvaluacion_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GrdEvaluacion.KeyDown
        If e.KeyData = Keys.Tab Then
            CargarGrafico()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Only Print2 is handled. It wraps the chart visual in a landscape report with mosaic
    ''' horizontal pagination, adds the header and footer text, and shows it in a modal preview.
    ''' </summary>
    Private Sub UiCommandManager1_CommandClick(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles UiCommandManager1.CommandClick
        Select Case e.Command.Key
            Case "Print2"
                Dim Report As New Infragistics.Windows.Reporting.Report()

                Dim section1 As New EmbeddedVisualReportSection(CtrlGraficoEval1.CtrlGraphic1.ChartGraphic)

                Report.ReportSettings.HorizontalPaginationMode = HorizontalPaginationMode.Mosaic
                Report.ReportSettings.PageOrientation = PageOrientation.Landscape
                Report.PageHeader = ComponerCabeceraReport()
                Report.PageFooter = ComponerPieReport()

                Report.Sections.Add(section1)

                Dim _frmPreviewReportChart As New FrmPreviewReportChart()
                _frmPreviewReportChart.ChartReport = Report
                _frmPreviewReportChart.ShowDialog()
        End Select

    End Sub

    ''' <summary>
    ''' Builds the page header from the labels currently shown: chart caption, operator, evaluation
    ''' date, operator's oficio and comparison oficio. Because strHeader starts as Nothing, the
    ''' first concatenation begins from an empty string.
    ''' </summary>
    Private Function ComponerCabeceraReport() As String
        Dim strHeader As String
        strHeader = strHeader & vbNewLine & _
        "                                                                                              GRÁFICO: " & _
        Me.CtrlGraficoEval1.CtrlGraphic1.ChartGraphic.Caption.Text & vbNewLine & vbNewLine
        strHeader = strHeader & vbNewLine & _
        "              Operario: " & Me.ULblDescOperario.Text & vbNewLine
        strHeader = strHeader & vbNewLine & _
        "              Fecha: " & Me.CtrlGraficoEval1.ULblFechaEvaluacion.Text & vbNewLine
        strHeader = strHeader & vbNewLine & _
        "              Oficio Operario: " & Me.CtrlGraficoEval1.ULblOficioOperario.Text & vbNewLine
        strHeader = strHeader & vbNewLine & _
        "              Oficio: " & Me.CtrlGraficoEval1.ULblOficio.Text
        Return strHeader
    End Function

    ''' <summary>
    ''' A fixed footer title followed by a line break.
    ''' </summary>
    Private Function ComponerPieReport() As String
        Return " DATOS DEL GRAFICO" & vbNewLine
    End Function

End Class
