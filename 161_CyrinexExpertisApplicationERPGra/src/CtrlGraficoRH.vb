' A user control that draws a DataTable as an Infragistics chart and shows the same table in a
' Janus grid with summed totals. BuildGraphic is the entry point. It stores the table in
' MGraphicInfo and builds one series per column after the first through BuildGraphicInt, then
' rebuilds axes, caption and legend, enables the option checkboxes and refills the grid. If the
' series build throws, an error label takes the chart's place until a later successful build
' removes it. The type and style combos rebuild the series from the stored table, except while
' Load fills them, which MBlnLoad guards.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.UI
Imports Janus.Windows.GridEX
Imports Infragistics.Windows.Chart
Imports Janus.Windows.UI.Dock

Public Class CtrlGraficoRH
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Table from the last BuildGraphic call. Column 0 supplies point labels and every later column
    ''' becomes one numeric series; combo rebuilds and the results grid both read it.
    ''' </summary>
    Private MGraphicInfo As DataTable
    ''' <summary>
    ''' True only while Load fills the combos, so their ValueChanged handlers do not rebuild the
    ''' chart then.
    ''' </summary>
    Private MBlnLoad As Boolean

#Region "Métodos privados"

    ''' <summary>
    ''' The style list comes from Graficos.GetGraphicStyles and preselects "ThemePark".
    ''' BuildGraphicInt later applies that value as the chart Theme.
    ''' </summary>
    Private Sub LoadEnums()
        Me.CmbTipoGrafico.DataSource = EnumView("enumTipoGrafico")
        Me.CmbTipoGrafico.Value = eTipoGrafico.LineaDeTiempo

        Dim StyleView As DataTable = ExecuteTask(Of Object, DataTable)(AddressOf Graficos.GetGraphicStyles, Nothing)
        Me.CmbEstiloGrafico.DataSource = StyleView
        Me.CmbEstiloGrafico.Value = "ThemePark"
    End Sub

    Private Sub CambiarLeyenda(ByVal BlnVerLeyenda As Boolean)
        If Me.CtrlGraphic1.ChartGraphic.Legend IsNot Nothing Then
            Me.CtrlGraphic1.ChartGraphic.Legend.Visible = BlnVerLeyenda
        End If
    End Sub

    Private Sub Cambiar3D(ByVal BlnVer3D As Boolean)
        ' View3D is only switched when at least one series exists. Otherwise the checkbox state
        ' waits until LoadGraphicOptions applies it after the next build.
        If Me.CtrlGraphic1.ChartGraphic.Series IsNot Nothing AndAlso Me.CtrlGraphic1.ChartGraphic.Series.Count > 0 Then
            Me.CtrlGraphic1.ChartGraphic.View3D = BlnVer3D
        End If
    End Sub

    Private Sub CambiarResultados(ByVal BlnVerResultados As Boolean)
        ' The grid is refilled before the panel opens, so it shows the current MGraphicInfo.
        If BlnVerResultados Then LoadDtResultados()

        Me.UIPnlResult.Closed = Not BlnVerResultados
    End Sub

    ''' <summary>
    ''' Nothing as input leaves the previous chart untouched. An empty table does not throw:
    ''' BuildGraphicInt hides the chart and the grid stays empty.
    ''' </summary>
    Public Sub BuildGraphic(ByVal DtDatos As DataTable)
        If DtDatos IsNot Nothing Then
            Try
                Me.MGraphicInfo = DtDatos
                Me.BuildGraphicInt()
            Catch ex As Exception
                Me.BuildLblError()
                Return
            End Try
            ' This restores the frames hidden by an earlier failure before the rest of the chart
            ' is rebuilt.
            Me.CheckLblError()
            Me.LoadGraphicAxes()
            Me.LoadGraphicTitle()
            Me.LoadGraphicLegend()
            Me.LoadGraphicOptions()
            Me.LoadDtResultados()
        End If
    End Sub

    Public Sub BuildGraphicInt()
        If Me.MGraphicInfo IsNot Nothing AndAlso Me.MGraphicInfo.Rows.Count > 0 Then
            With Me.MGraphicInfo
                Me.CtrlGraphic1.ChartGraphic.Series.Clear()
                ' Starts at 1 because column 0 holds category labels. For example, columns Mes,
                ' Altas and Bajas with 3 rows give two series, "ALTAS" and "BAJAS", each with 3
                ' points labelled by the Mes values.
                For i As Integer = 1 To .Columns.Count - 1
                    Dim G As New Infragistics.Windows.Chart.Series
                    ' The combo value is cast straight to ChartType, so eTipoGrafico values must
                    ' share ChartType's numbers.
                    G.ChartType = CType(Me.CmbTipoGrafico.Value, Infragistics.Windows.Chart.ChartType)

                    If Me.CmbTipoGrafico.Value = eTipoGrafico.MultiBarraLegend Then
                        G.ChartParameters.Add(ChartParameterType.ShadeBars, True)
                    End If

                    G.Marker = New Marker()
                    G.Marker.MarkerSize = 0.15
                    G.Marker.Type = MarkerType.VerticalRectangle

                    G.Label = .Columns(i).ColumnName.ToUpper
                    Dim BarAnimation As New Infragistics.Windows.Chart.Animation
                    BarAnimation.BeginTime = New TimeSpan(0, 0, 1)
                    BarAnimation.AccelerationRatio = 1
                    BarAnimation.Duration = New Windows.Duration(New TimeSpan(0, 0, 2))
                    G.Animation = BarAnimation

                    For Each Row As DataRow In .Select
                        Dim DP As New Infragistics.Windows.Chart.DataPoint
                        ' Nz turns a null label cell into an empty string.
                        DP.Label = CStr(Global.Cyrinex.Expertis.Engine.Nz(Row.Item(0), String.Empty))
                        ' CDbl throws on DBNull or non-numeric cells. Only calls made through
                        ' BuildGraphic are wrapped in a Try.
                        DP.Value = CDbl(Row.Item(.Columns(i).ColumnName))
                        G.DataPoints.Add(DP)
                    Next

                    Me.CtrlGraphic1.ChartGraphic.Series.Add(G)
                Next

                Me.CtrlGraphic1.ChartGraphic.Visibility = Windows.Visibility.Visible
                Me.CtrlGraphic1.ChartGraphic.Theme = CStr(CmbEstiloGrafico.Value)
                Me.CtrlGraphic1.ChartGraphic.UpdateLayout()
                Me.CtrlGraphic1.ChartGraphic.DataSourceRefresh()
                Me.CtrlGraphic1.ChartGraphic.Refresh()

            End With
        Else
            ' With no rows the chart is only hidden; the series from the previous build stay in
            ' the collection.
            Me.CtrlGraphic1.ChartGraphic.Visibility = Windows.Visibility.Hidden
        End If
    End Sub

    Private Sub LoadGraphicAxes()
        ' Axes are cleared first so repeated builds do not stack duplicate X and Y axes.
        Me.CtrlGraphic1.ChartGraphic.Axes.Clear()

        Dim EjeX As New Infragistics.Windows.Chart.Axis
        EjeX.AxisType = AxisType.PrimaryX
        Dim A1Anim As New Infragistics.Windows.Chart.Animation
        A1Anim.BeginTime = New TimeSpan(0, 0, 0)
        A1Anim.Duration = New Windows.Duration(New TimeSpan(0, 0, 1))
        EjeX.Stripes.Add(New Infragistics.Windows.Chart.Stripe)
        EjeX.Animation = A1Anim
        Me.CtrlGraphic1.ChartGraphic.Axes.Add(EjeX)

        Dim EjeY As New Infragistics.Windows.Chart.Axis
        EjeY.AxisType = AxisType.PrimaryY
        Dim A2Anim As New Infragistics.Windows.Chart.Animation
        A2Anim.BeginTime = New TimeSpan(0, 0, 0)
        A2Anim.Duration = New Windows.Duration(New TimeSpan(0, 0, 1))
        EjeY.Stripes.Add(New Infragistics.Windows.Chart.Stripe)
        EjeY.Animation = A2Anim
        Me.CtrlGraphic1.ChartGraphic.Axes.Add(EjeY)
    End Sub

    Private Sub LoadGraphicTitle()
        Me.CtrlGraphic1.ChartGraphic.Caption = Nothing
        Me.CtrlGraphic1.ChartGraphic.Caption = New Infragistics.Windows.Chart.Caption
        ' The caption text is the hosting form's title, so the control must sit on a form.
        Me.CtrlGraphic1.ChartGraphic.Caption.Text = Me.ParentForm.Text

        Me.CtrlGraphic1.ChartGraphic.Caption.FontSize = 24
        Me.CtrlGraphic1.ChartGraphic.Caption.FontStyle = Windows.FontStyles.Italic
        Me.CtrlGraphic1.ChartGraphic.Caption.FontFamily = New System.Windows.Media.FontFamily("Georgia")
    End Sub

    Private Sub LoadGraphicLegend()
        ' The legend is created on demand because ClearControls sets it to Nothing.
        If CtrlGraphic1.ChartGraphic.Legend Is Nothing Then
            CtrlGraphic1.ChartGraphic.Legend = New Infragistics.Windows.Chart.Legend
        End If
        CtrlGraphic1.ChartGraphic.Legend.Name = "Leyenda"
        CtrlGraphic1.ChartGraphic.Legend.Visible = ChkVerLeyenda.Checked
    End Sub

    Private Sub LoadGraphicOptions()
        Me.ChkVerLeyenda.Enabled = True
        Me.ChkVer3D.Enabled = True
        Me.ChkVerResultados.Enabled = True
        ' This relies on LoadGraphicLegend having run just before, so Legend is not Nothing.
        Me.CtrlGraphic1.ChartGraphic.Legend.Visible = ChkVerLeyenda.Checked
        Me.UIPnlResult.Closed = Not Me.ChkVerResultados.Checked
        Me.CtrlGraphic1.ChartGraphic.View3D = ChkVer3D.Checked
    End Sub

    Private Sub LoadDtResultados()
        Me.GrdResultados.DataSource = Nothing
        Me.GrdResultados.Columns.Clear()

        Dim Column As DataColumn
        ' Every column is shown as text. Columns that are not strings get a Sum aggregate in the
        ' total row, so Altas values 3, 5 and 2 total 10.
        If Me.MGraphicInfo IsNot Nothing AndAlso Me.MGraphicInfo.Rows.Count > 0 Then
            For Each Column In Me.MGraphicInfo.Columns
                Me.GrdResultados.Columns.Add(Column.ColumnName, Janus.Windows.GridEX.ColumnType.Text)
                If Column.DataType IsNot GetType(String) Then
                    Me.GrdResultados.Columns(Me.GrdResultados.Columns.Count - 1).AggregateFunction = Janus.Windows.GridEX.AggregateFunction.Sum
                End If
            Next
            Me.GrdResultados.DataSource = Me.MGraphicInfo
            Me.GrdResultados.TotalRow = InheritableBoolean.True
        End If
    End Sub

    ''' <summary>
    ''' Setting the type combo can raise its ValueChanged handler, which rebuilds series from the
    ''' still-stored MGraphicInfo just before the next line clears them.
    ''' </summary>
    Public Sub ClearControls()
        Me.CmbTipoGrafico.Value = eTipoGrafico.LineaDeTiempo
        Me.CtrlGraphic1.ChartGraphic.Series.Clear()

        Me.CtrlGraphic1.ChartGraphic.Legend = Nothing
        Me.CtrlGraphic1.ChartGraphic.Caption = Nothing
        Me.ChkVer3D.Enabled = False
        Me.ChkVerLeyenda.Enabled = False
        Me.ChkVerResultados.Enabled = False

        Me.GrdResultados.DataSource = Nothing
        Me.GrdResultados.Columns.Clear()
    End Sub

    Private Sub BuildLblError()
        ' The label is created once, so a repeated failure reuses the existing one. It is docked
        ' to fill the control and brought to front.
        If Not Me.Controls.ContainsKey("LblError") Then
            Dim Lbl As New Cyrinex.Expertis.Engine.UI.Label
            Lbl.Name = "LblError"
            Lbl.Text = "No hay datos para representar el gráfico."
            Lbl.AutoSize = False
            Me.Controls.Add(Lbl)
            Dim F As New Font("Verdana", 34, FontStyle.Italic)
            Lbl.Font = F
            Lbl.ForeColor = Color.DodgerBlue
            Lbl.TextAlign = ContentAlignment.MiddleCenter
            Lbl.Dock = DockStyle.Fill
            Lbl.BringToFront()
            Lbl.Show()
            Me.FrmGraphic.Visible = False
            Me.FrmOpciones.Visible = False

            Me.UIPnlResult.Closed = True

        End If

    End Sub

    ''' <summary>
    ''' The label's font is disposed separately because BuildLblError assigned it a new Font object.
    ''' </summary>
    Private Sub CheckLblError()
        If Me.Controls.ContainsKey("LblError") Then
            Dim Lbl As Control = Me.Controls("LblError")
            Dim F As Font = Lbl.Font
            Me.Controls.Remove(Lbl)
            Lbl.Dispose()
            F.Dispose()
            Me.FrmGraphic.Visible = True
            Me.FrmOpciones.Visible = True
        End If
    End Sub

#End Region

#Region "Métodos del evento"

    Private Sub CtrlGrafico_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        MBlnLoad = True

        If Not Me.DesignMode Then
            LoadEnums()
        End If

        MBlnLoad = False
    End Sub

    Private Sub ChkVerResultados_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkVerResultados.CheckedChanged
        Me.CambiarResultados(CBool(Me.ChkVerResultados.Checked))
    End Sub

    Private Sub ChkVer3D_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkVer3D.CheckedChanged
        Me.Cambiar3D(CBool(Me.ChkVer3D.Checked))
    End Sub

    Private Sub ChkVerLeyenda_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkVerLeyenda.CheckedChanged
        Me.CambiarLeyenda(CBool(Me.ChkVerLeyenda.Checked))
    End Sub

    Private Sub CmbTipoGrafico_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbTipoGrafico.ValueChanged
        ' A combo change rebuilds only the series and theme; axes, caption, legend and grid keep
        ' their state.
        If Not MBlnLoad Then Me.BuildGraphicInt()
    End Sub

    Private Sub CmbEstiloGrafico_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbEstiloGrafico.ValueChanged
        If Not MBlnLoad Then Me.BuildGraphicInt()
    End Sub

    Private Sub UiPanelManager1_PanelClosedChanged(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.Dock.PanelActionEventArgs) Handles UiPanelManager1.PanelClosedChanged
        ' Closing the results panel from its own UI unchecks the box to keep them in step. That
        ' raises CheckedChanged, which closes the panel again with no further effect.
        If e.Panel.Name = "UIPnlResult" AndAlso e.Panel.Closed Then
            Me.ChkVerResultados.Checked = False
        End If
    End Sub
#End Region

End Class
