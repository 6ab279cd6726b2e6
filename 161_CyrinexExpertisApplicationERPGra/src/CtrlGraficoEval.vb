' Plots evaluation data from a DataSet of named tables (FactorMax, FactorMin, EvalOper,
' EvalOficio) as an animated chart, and shows the same tables in grids. BuildGraphic is the entry
' point: it stores the dataset, builds the series through BuildGraphicInt, and then sets up the
' axes, title, legend, option checkboxes and grids. If building the series throws, an error label
' replaces the content instead. Two radio buttons choose which tables become series and which
' grids are shown, and changing them or the style combo rebuilds only the series from the stored
' dataset. MBlnLoad keeps the style combo from rebuilding the chart while it is being filled at
' load time.
Option Compare Text

Imports Cyrinex.Expertis.Business


Public Class CtrlGraficoEval


  ''' <summary>
  ''' Dataset from the last BuildGraphic call that passed the guard. The radio, style and results
  ''' handlers read it again and look up its tables by name, and it stays Nothing until the first
  ''' such call.
  ''' </summary>
  Private MDsDatos As DataSet
  ''' <summary>
  ''' True only while CtrlGrafico_Load runs, so that setting the combo's default value there does
  ''' not start a rebuild from CmbEstiloGrafico_ValueChanged.
  ''' </summary>
  Private MBlnLoad As Boolean
  ''' <summary>
  ''' Carga los combos con los valores de las enumeraciones.
  ''' </summary>
  ''' <remarks></remarks>
  Private Sub LoadEnums()
    ' Gets the list of available chart styles through the application's task runner and binds it
    ' to the combo. The combo's value is later used as the chart Theme string.
    Dim DtEstilos As DataTable = Engine.UI.ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf General.Graficos.GetGraphicStyles, Nothing)

    CmbEstiloGrafico.DataSource = DtEstilos
    ' Setting the default raises ValueChanged, which is ignored because MBlnLoad is True at this
    ' point.
    CmbEstiloGrafico.Value = "ThemePark"

  End Sub

#Region "Manejo Gráfico"
  ''' <summary>
  ''' Muestra u oculta la Leyenda
  ''' </summary>
  ''' <param name="BlnVerLeyenda"></param>
  ''' <remarks></remarks>
  Private Sub CambiarLeyenda(ByVal BlnVerLeyenda As Boolean)
    ' Legend is Nothing before the first build and after ClearControls, so toggling the checkbox
    ' then has no effect until LoadGraphicLegend creates one.
    If CtrlGraphic1.ChartGraphic.Legend IsNot Nothing Then
      CtrlGraphic1.ChartGraphic.Legend.Visible = BlnVerLeyenda
    End If
  End Sub

  ''' <summary>
  ''' Muestra u oculta el Gráfico en 3D
  ''' </summary>
  ''' <param name="BlnVer3D"></param>
  ''' <remarks></remarks>
  Private Sub Cambiar3D(ByVal BlnVer3D As Boolean)
    ' The 3D view is switched only when at least one series exists. With an empty chart the
    ' checkbox state is applied later by LoadGraphicOptions.
    If CtrlGraphic1.ChartGraphic.Series IsNot Nothing AndAlso CtrlGraphic1.ChartGraphic.Series.Count > 0 Then
      CtrlGraphic1.ChartGraphic.View3D = BlnVer3D
    End If
  End Sub

  ''' <summary>
  ''' Muestra los resultados en el grid
  ''' </summary>
  ''' <param name="BlnVerResultados"></param>
  ''' <remarks></remarks>
  Private Sub CambiarResultados(ByVal BlnVerResultados As Boolean)
    ' The grids are reloaded from MDsDatos before the panel opens, so the panel shows the tables
    ' for the current radio mode.
    If BlnVerResultados Then
      LoadDtResultados()
    End If
    UIPnlResult.Closed = Not (BlnVerResultados)
  End Sub

  ''' <summary>
  ''' Muestra los valores numericos de cada punto
  ''' </summary>
  ''' <param name="BlnVerValoresPuntos"></param>
  ''' <remarks></remarks>
  Private Sub CambiarValoresPuntos(ByVal BlnVerValoresPuntos As Boolean)
    ' Every series gets the same Diamond marker at size 0.15, including the line series that
    ' BuildGraphicInt gives Circle markers. Unchecking removes the markers from all series.
    For Each serie As Infragistics.Windows.Chart.Series In CtrlGraphic1.ChartGraphic.Series
      If BlnVerValoresPuntos Then
        serie.Marker = New Infragistics.Windows.Chart.Marker
        serie.Marker.MarkerSize = 0.15
        serie.Marker.Type = Infragistics.Windows.Chart.MarkerType.Diamond
      Else
        serie.Marker = Nothing
      End If
    Next
  End Sub
  ''' <summary>
  ''' Carga los datos que se recepcionan y carga el gráfico.
  ''' </summary>
  ''' <param name="DsDatos"></param>
  ''' <remarks></remarks>
  Public Sub BuildGraphic(ByVal DsDatos As DataSet)

    ' A Nothing or table-less dataset is ignored, so the previous chart, grids and MDsDatos stay
    ' as they are.
    If DsDatos IsNot Nothing AndAlso DsDatos.Tables.Count > 0 Then
      Try
        MDsDatos = DsDatos
        BuildGraphicInt()
      Catch ex As Exception
        BuildLblError()
        Return
      End Try

      ' Removes an error label left by an earlier failed build before the normal content is set up
      ' again.
      CheckLblError()
      LoadGraphicAxes()
      LoadGraphicTitle()
      LoadGraphicLegend()
      ' LoadGraphicOptions writes Legend.Visible, so it must run after LoadGraphicLegend, which
      ' makes sure the Legend object exists.
      LoadGraphicOptions()
      LoadDtResultados()
    End If
  End Sub
  ''' <summary>
  ''' carga el gráfico con los datos recepcionados
  ''' </summary>
  ''' <remarks></remarks>
  Public Sub BuildGraphicInt()

    ' The series are cleared and rebuilt from scratch on every call, so style changes and radio
    ' switches do not pile up duplicate series.
    CtrlGraphic1.ChartGraphic.Series.Clear()
    CtrlGraphic1.ChartGraphic.Theme = CStr(CmbEstiloGrafico.Value)

    ' Profile mode: up to three series, namely factor maxima, trade minima and operator
    ' evaluation. Each one is added only if its table exists and has rows.
    If RdSoloPerfilEval.Checked Then
      'Perfil + Eval
      'Añadimos los factores maximos useamos esta llamada para cada una de las series que vayan para el gráfico.

      'Maximos de los factores-----------------------------------------
      If MDsDatos.Tables("FactorMax") IsNot Nothing AndAlso MDsDatos.Tables("FactorMax").Rows.Count > 0 Then
        Dim AnimationFactorMax As Infragistics.Windows.Chart.Animation

        ' The chart is made visible only when at least one table has data. Otherwise its
        ' Visibility is left unchanged.
        CtrlGraphic1.ChartGraphic.Visibility = Windows.Visibility.Visible
        Dim CSerieFact As New Infragistics.Windows.Chart.Series
        Dim CDPFact As Infragistics.Windows.Chart.DataPoint

        CSerieFact.Name = "MaxFactor"
        CSerieFact.ChartType = Infragistics.Windows.Chart.ChartType.Area

        If ChkVerValoresPuntos.Checked Then
          CSerieFact.Marker = New Infragistics.Windows.Chart.Marker
          CSerieFact.Marker.MarkerSize = 0.15
          CSerieFact.Marker.Type = Infragistics.Windows.Chart.MarkerType.Diamond
        End If
        CSerieFact.Label = "Valores Máximos Factores"

        AnimationFactorMax = New Infragistics.Windows.Chart.Animation
        ' The two area series start animating at 1 s and the evaluation line at 2 s, so the line
        ' grows over the filled areas after they appear. Each animation lasts 2 s.
        AnimationFactorMax.BeginTime = New TimeSpan(0, 0, 1)
        AnimationFactorMax.AccelerationRatio = 1
        AnimationFactorMax.Duration = New Windows.Duration(New TimeSpan(0, 0, 2))

        CSerieFact.Animation = AnimationFactorMax
        Dim DRFact As DataRow
        ' Each FactorMax row becomes one point, labelled by DescFactor with the value Maximo. CDbl
        ' throws on DBNull, and BuildGraphic catches that and shows the error label.
        For Each DRFact In MDsDatos.Tables("FactorMax").Select()
          CDPFact = New Infragistics.Windows.Chart.DataPoint
          CDPFact.Label = CStr(DRFact.Item("DescFactor"))
          CDPFact.Value = CDbl(DRFact.Item("Maximo"))
          CSerieFact.DataPoints.Add(CDPFact)
        Next
        ' Series are added in a fixed order, areas first and lines last, and this is their order
        ' in the Series collection.
        CtrlGraphic1.ChartGraphic.Series.Add(CSerieFact)

      End If
      'Minimos de oficio-----------------------------------------------------------------
      If MDsDatos.Tables("FactorMin") IsNot Nothing AndAlso MDsDatos.Tables("FactorMin").Rows.Count > 0 Then
        Dim AnimationOficioMin As Infragistics.Windows.Chart.Animation

        CtrlGraphic1.ChartGraphic.Visibility = Windows.Visibility.Visible
        Dim CSerieFact As New Infragistics.Windows.Chart.Series
        Dim CDPFact As Infragistics.Windows.Chart.DataPoint

        CSerieFact.Name = "MinMax"
        CSerieFact.ChartType = Infragistics.Windows.Chart.ChartType.Area

        If ChkVerValoresPuntos.Checked Then
          CSerieFact.Marker = New Infragistics.Windows.Chart.Marker
          CSerieFact.Marker.MarkerSize = 0.15
          CSerieFact.Marker.Type = Infragistics.Windows.Chart.MarkerType.Diamond
        End If
        CSerieFact.Label = "Valores Mínimos Oficio"

        AnimationOficioMin = New Infragistics.Windows.Chart.Animation
        AnimationOficioMin.BeginTime = New TimeSpan(0, 0, 1)
        AnimationOficioMin.AccelerationRatio = 1
        AnimationOficioMin.Duration = New Windows.Duration(New TimeSpan(0, 0, 2))

        CSerieFact.Animation = AnimationOficioMin

        Dim DRFact As DataRow
        ' FactorMin rows give points labelled by DescFactor with the value Minimo, in the same row
        ' order as the table.
        For Each DRFact In MDsDatos.Tables("FactorMin").Select()
          CDPFact = New Infragistics.Windows.Chart.DataPoint
          CDPFact.Label = CStr(DRFact.Item("DescFactor"))
          CDPFact.Value = CDbl(DRFact.Item("Minimo"))
          CSerieFact.DataPoints.Add(CDPFact)
        Next
        CtrlGraphic1.ChartGraphic.Series.Add(CSerieFact)
      End If
      'Evaluación operario-----------------------------------------------------------------
      If MDsDatos.Tables("EvalOper") IsNot Nothing AndAlso MDsDatos.Tables("EvalOper").Rows.Count > 0 Then
        Dim AnimationEvalOper As Infragistics.Windows.Chart.Animation
        CtrlGraphic1.ChartGraphic.Visibility = Windows.Visibility.Visible
        Dim CSerieOper As New Infragistics.Windows.Chart.Series

        Dim CDPOper As Infragistics.Windows.Chart.DataPoint

        CSerieOper.Name = "EvalOper"
        CSerieOper.ChartType = Infragistics.Windows.Chart.ChartType.Line

        If ChkVerValoresPuntos.Checked Then
          CSerieOper.Marker = New Infragistics.Windows.Chart.Marker
          CSerieOper.Marker.MarkerSize = 0.15
          CSerieOper.Marker.Type = Infragistics.Windows.Chart.MarkerType.Circle
        End If
        CSerieOper.Label = "Evaluación Operario"

        AnimationEvalOper = New Infragistics.Windows.Chart.Animation
        AnimationEvalOper.BeginTime = New TimeSpan(0, 0, 2)
        AnimationEvalOper.AccelerationRatio = 1
        AnimationEvalOper.Duration = New Windows.Duration(New TimeSpan(0, 0, 2))

        CSerieOper.Animation = AnimationEvalOper

        Dim DROper As DataRow
        ' Operator evaluation points are labelled by IDEval, not by factor description, and take
        ' their value from ValueEval.
        For Each DROper In MDsDatos.Tables("EvalOper").Select()
          CDPOper = New Infragistics.Windows.Chart.DataPoint
          CDPOper.Label = CStr(DROper.Item("IDEval"))
          CDPOper.Value = CDbl(DROper.Item("ValueEval"))
          CSerieOper.DataPoints.Add(CDPOper)
        Next
        CtrlGraphic1.ChartGraphic.Series.Add(CSerieOper)
      End If

    End If


    ' This is a separate If, not ElseIf. If neither radio is checked, the chart is left with no
    ' series after the Clear above.
    If RdEvalPropuesta.Checked Then
      'Evaluacion/Propuesta
      'Añadimos los factores maximos usamos esta llamada para cada una de las series que vayan para el gráfico.

      'Maximos de los factores-----------------------------------------
      If MDsDatos.Tables("FactorMax") IsNot Nothing AndAlso MDsDatos.Tables("FactorMax").Rows.Count > 0 Then
        Dim AnimationFactorMax As Infragistics.Windows.Chart.Animation

        CtrlGraphic1.ChartGraphic.Visibility = Windows.Visibility.Visible
        Dim CSerieFact As New Infragistics.Windows.Chart.Series
        Dim CDPFact As Infragistics.Windows.Chart.DataPoint

        CSerieFact.Name = "MaxFactor"
        CSerieFact.ChartType = Infragistics.Windows.Chart.ChartType.Area


        If ChkVerValoresPuntos.Checked Then
          CSerieFact.Marker = New Infragistics.Windows.Chart.Marker
          CSerieFact.Marker.MarkerSize = 0.15
          CSerieFact.Marker.Type = Infragistics.Windows.Chart.MarkerType.Diamond
        End If
        CSerieFact.Label = "Valores Máximos Factores"

        AnimationFactorMax = New Infragistics.Windows.Chart.Animation
        ' Start times in this mode are staggered: factor maxima and trade minima at 1 s, trade
        ' maxima at 2 s, operator evaluation at 3 s and trade average at 4 s. For example, the
        ' average line finishes at 4 + 2 = 6 s.
        AnimationFactorMax.BeginTime = New TimeSpan(0, 0, 1)
        AnimationFactorMax.AccelerationRatio = 1
        AnimationFactorMax.Duration = New Windows.Duration(New TimeSpan(0, 0, 2))

        CSerieFact.Animation = AnimationFactorMax
        Dim DRFact As DataRow
        For Each DRFact In MDsDatos.Tables("FactorMax").Select()
          CDPFact = New Infragistics.Windows.Chart.DataPoint
          CDPFact.Label = CStr(DRFact.Item("DescFactor"))
          CDPFact.Value = CDbl(DRFact.Item("Maximo"))
          CSerieFact.DataPoints.Add(CDPFact)
        Next
        CtrlGraphic1.ChartGraphic.Series.Add(CSerieFact)

      End If

      'Maximos de Oficio---------------------------------------------------------------------
      If MDsDatos.Tables("EvalOficio") IsNot Nothing AndAlso MDsDatos.Tables("EvalOficio").Rows.Count > 0 Then
        Dim AnimationOficioMax As Infragistics.Windows.Chart.Animation

        CtrlGraphic1.ChartGraphic.Visibility = Windows.Visibility.Visible
        Dim CSerieOficio As New Infragistics.Windows.Chart.Series
        Dim CDPOficio As Infragistics.Windows.Chart.DataPoint

        CSerieOficio.Name = "MaxOficio"
        CSerieOficio.ChartType = Infragistics.Windows.Chart.ChartType.Area

        If ChkVerValoresPuntos.Checked Then
          CSerieOficio.Marker = New Infragistics.Windows.Chart.Marker
          CSerieOficio.Marker.MarkerSize = 0.15
          CSerieOficio.Marker.Type = Infragistics.Windows.Chart.MarkerType.Diamond
        End If
        CSerieOficio.Label = "Valores Máximos Oficio"

        AnimationOficioMax = New Infragistics.Windows.Chart.Animation
        AnimationOficioMax.BeginTime = New TimeSpan(0, 0, 2)
        AnimationOficioMax.AccelerationRatio = 1
        AnimationOficioMax.Duration = New Windows.Duration(New TimeSpan(0, 0, 2))

        CSerieOficio.Animation = AnimationOficioMax

        Dim DROficio As DataRow
        For Each DROficio In MDsDatos.Tables("EvalOficio").Select()
          CDPOficio = New Infragistics.Windows.Chart.DataPoint
          CDPOficio.Label = CStr(DROficio.Item("IDFactor"))
          CDPOficio.Value = CDbl(DROficio.Item("Maximo"))
          CSerieOficio.DataPoints.Add(CDPOficio)
        Next
        CtrlGraphic1.ChartGraphic.Series.Add(CSerieOficio)
      End If


      'Minimos de oficio-----------------------------------------------------------------
      If MDsDatos.Tables("FactorMin") IsNot Nothing AndAlso MDsDatos.Tables("FactorMin").Rows.Count > 0 Then
        Dim AnimationOficioMin As Infragistics.Windows.Chart.Animation

        CtrlGraphic1.ChartGraphic.Visibility = Windows.Visibility.Visible
        Dim CSerieFact As New Infragistics.Windows.Chart.Series
        Dim CDPFact As Infragistics.Windows.Chart.DataPoint

        CSerieFact.Name = "MinMax"
        CSerieFact.ChartType = Infragistics.Windows.Chart.ChartType.Area

        If ChkVerValoresPuntos.Checked Then
          CSerieFact.Marker = New Infragistics.Windows.Chart.Marker
          CSerieFact.Marker.MarkerSize = 0.15
          CSerieFact.Marker.Type = Infragistics.Windows.Chart.MarkerType.Diamond
        End If
        CSerieFact.Label = "Valores Mínimos Oficio"

        AnimationOficioMin = New Infragistics.Windows.Chart.Animation
        AnimationOficioMin.BeginTime = New TimeSpan(0, 0, 1)
        AnimationOficioMin.AccelerationRatio = 1
        AnimationOficioMin.Duration = New Windows.Duration(New TimeSpan(0, 0, 2))

        CSerieFact.Animation = AnimationOficioMin

        Dim DRFact As DataRow
        For Each DRFact In MDsDatos.Tables("FactorMin").Select()
          CDPFact = New Infragistics.Windows.Chart.DataPoint
          CDPFact.Label = CStr(DRFact.Item("DescFactor"))
          CDPFact.Value = CDbl(DRFact.Item("Minimo"))
          CSerieFact.DataPoints.Add(CDPFact)
        Next
        CtrlGraphic1.ChartGraphic.Series.Add(CSerieFact)
      End If


      'Evaluación operario--------------------------------------------------------------------
      If MDsDatos.Tables("EvalOper") IsNot Nothing AndAlso MDsDatos.Tables("EvalOper").Rows.Count > 0 Then
        Dim AnimationEvalOper As Infragistics.Windows.Chart.Animation
        CtrlGraphic1.ChartGraphic.Visibility = Windows.Visibility.Visible
        Dim CSerieOper As New Infragistics.Windows.Chart.Series

        Dim CDPOper As Infragistics.Windows.Chart.DataPoint

        CSerieOper.Name = "EvalOper"
        CSerieOper.ChartType = Infragistics.Windows.Chart.ChartType.Line

        If ChkVerValoresPuntos.Checked Then
          CSerieOper.Marker = New Infragistics.Windows.Chart.Marker
          CSerieOper.Marker.MarkerSize = 0.15
          CSerieOper.Marker.Type = Infragistics.Windows.Chart.MarkerType.Circle
        End If
        CSerieOper.Label = "Evaluación Operario"

        AnimationEvalOper = New Infragistics.Windows.Chart.Animation
        AnimationEvalOper.BeginTime = New TimeSpan(0, 0, 3)
        AnimationEvalOper.AccelerationRatio = 1
        AnimationEvalOper.Duration = New Windows.Duration(New TimeSpan(0, 0, 2))

        CSerieOper.Animation = AnimationEvalOper

        Dim DROper As DataRow
        For Each DROper In MDsDatos.Tables("EvalOper").Select()
          CDPOper = New Infragistics.Windows.Chart.DataPoint
          CDPOper.Label = CStr(DROper.Item("IDEval"))
          CDPOper.Value = CDbl(DROper.Item("ValueEval"))
          CSerieOper.DataPoints.Add(CDPOper)
        Next
        CtrlGraphic1.ChartGraphic.Series.Add(CSerieOper)
      End If

      'Media oficio------------------------------------------------------------------
      If MDsDatos.Tables("EvalOficio") IsNot Nothing AndAlso MDsDatos.Tables("EvalOficio").Rows.Count > 0 Then

        Dim AnimationMediaOficio As Infragistics.Windows.Chart.Animation
        CtrlGraphic1.ChartGraphic.Visibility = Windows.Visibility.Visible
        Dim CSerieMedia As New Infragistics.Windows.Chart.Series

        Dim CDPMedia As Infragistics.Windows.Chart.DataPoint

        CSerieMedia.Name = "MediaOficio"
        CSerieMedia.ChartType = Infragistics.Windows.Chart.ChartType.Line

        If ChkVerValoresPuntos.Checked Then
          CSerieMedia.Marker = New Infragistics.Windows.Chart.Marker
          CSerieMedia.Marker.MarkerSize = 0.15
          CSerieMedia.Marker.Type = Infragistics.Windows.Chart.MarkerType.Circle

        End If
        CSerieMedia.Label = "Media Oficio"

        AnimationMediaOficio = New Infragistics.Windows.Chart.Animation
        AnimationMediaOficio.BeginTime = New TimeSpan(0, 0, 4)
        AnimationMediaOficio.AccelerationRatio = 1
        AnimationMediaOficio.Duration = New Windows.Duration(New TimeSpan(0, 0, 2))

        CSerieMedia.Animation = AnimationMediaOficio

        Dim DRMedia As DataRow
        ' The table name differs from "EvalOficio" only in case. The DataSet indexer still finds
        ' the table because its lookup ignores case when only one table matches.
        For Each DRMedia In MDsDatos.Tables("Evaloficio").Select()
          CDPMedia = New Infragistics.Windows.Chart.DataPoint
          CDPMedia.Label = CStr(DRMedia.Item("IDFactor"))
          CDPMedia.Value = CDbl(DRMedia.Item("Valor"))
          CSerieMedia.DataPoints.Add(CDPMedia)
        Next
        CtrlGraphic1.ChartGraphic.Series.Add(CSerieMedia)
      End If

      ' Forces the chart to lay out and redraw after the series collection has been replaced.
      CtrlGraphic1.ChartGraphic.UpdateLayout()
      CtrlGraphic1.ChartGraphic.DataSourceRefresh()
      CtrlGraphic1.ChartGraphic.Refresh()

    End If
  End Sub

  Private Sub LoadGraphicAxes()


    ' The axes are rebuilt on every BuildGraphic call. Each axis has one default stripe and a 2 s
    ' animation starting at 0 s, so the axes appear before any series, which start at 1 s or
    ' later.
    CtrlGraphic1.ChartGraphic.Axes.Clear()
    Dim XAxis As New Infragistics.Windows.Chart.Axis
    XAxis.AxisType = Infragistics.Windows.Chart.AxisType.PrimaryX
    Dim CAnimationx As New Infragistics.Windows.Chart.Animation
    CAnimationx.BeginTime = New TimeSpan(0, 0, 0)
    CAnimationx.Duration = New Windows.Duration(New TimeSpan(0, 0, 2))
    XAxis.Stripes.Add(New Infragistics.Windows.Chart.Stripe)
    XAxis.Animation = CAnimationx
    CtrlGraphic1.ChartGraphic.Axes.Add(XAxis)

    Dim YAxis As New Infragistics.Windows.Chart.Axis
    YAxis.AxisType = Infragistics.Windows.Chart.AxisType.PrimaryY
    Dim CAnimationY As New Infragistics.Windows.Chart.Animation
    CAnimationY.BeginTime = New TimeSpan(0, 0, 0)
    CAnimationY.Duration = New Windows.Duration(New TimeSpan(0, 0, 2))
    YAxis.Stripes.Add(New Infragistics.Windows.Chart.Stripe)
    YAxis.Animation = CAnimationY
    CtrlGraphic1.ChartGraphic.Axes.Add(YAxis)

  End Sub

  Private Sub LoadGraphicTitle()
    ' The caption is reset and then recreated. Its text comes from the hosting form's title, so
    ' ParentForm must be set when BuildGraphic runs.
    CtrlGraphic1.ChartGraphic.Caption = Nothing
    CtrlGraphic1.ChartGraphic.Caption = New Infragistics.Windows.Chart.Caption()
    CtrlGraphic1.ChartGraphic.Caption.Text = Me.ParentForm.Text
    CtrlGraphic1.ChartGraphic.Caption.FontSize = 24
    CtrlGraphic1.ChartGraphic.Caption.FontStyle = System.Windows.FontStyles.Italic
    CtrlGraphic1.ChartGraphic.Caption.FontFamily = New System.Windows.Media.FontFamily("Georgia")

  End Sub

  Private Sub LoadGraphicLegend()
    ' A new Legend is created only when there is none, for example after ClearControls, so an
    ' existing legend object is reused.
    If CtrlGraphic1.ChartGraphic.Legend Is Nothing Then
      CtrlGraphic1.ChartGraphic.Legend = New Infragistics.Windows.Chart.Legend()
    End If
    CtrlGraphic1.ChartGraphic.Legend.Name = "Leyenda"
    CtrlGraphic1.ChartGraphic.Legend.Visible = ChkVerLeyenda.Checked
  End Sub

  Private Sub LoadGraphicOptions()
    'Activamos los checkbox de opciones
    ChkVerLeyenda.Enabled = True
    ' The legend, 3D and results checkboxes are enabled here, after a successful build, and are
    ' disabled again by ClearControls. The point-value checkbox is not touched.
    ChkVer3D.Enabled = True
    ChkVerResultados.Enabled = True

    CtrlGraphic1.ChartGraphic.Legend.Visible = ChkVerLeyenda.Checked
    ' The results panel opens or closes to match the checkbox without raising its CheckedChanged,
    ' and the 3D view follows ChkVer3D even when there are no series.
    UIPnlResult.Closed = Not (ChkVerResultados.Checked)
    CtrlGraphic1.ChartGraphic.View3D = ChkVer3D.Checked

  End Sub
#End Region

#Region "Manejo de Resultados"

  Private Sub LoadDtResultados()
    ' Profile mode shows only the maxima and operator grids and hides the proposal splitter.
    ' Proposal mode shows all four grids.
    If RdSoloPerfilEval.Checked Then
      SplEvalPropues.Visible = False

      GrdMaxFactor.DataSource = Nothing
      ' DataSource is cleared first so the grid binds again even when the same table object is
      ' assigned once more.
      GrdMaxFactor.DataSource = MDsDatos.Tables("FactorMax")

      If MDsDatos.Tables("FactorMin") IsNot Nothing Then
        ' This is the FactorMax table of MDsDatos itself, so the Minimo column and its values are
        ' written into the stored dataset and remain there for later calls.
        Dim DtResult As DataTable = GrdMaxFactor.DataSource
        Dim lDr As DataRow
        Dim LDrFind() As DataRow
        ' The column is added only on the first call, and later calls overwrite the same column.
        If Not DtResult.Columns.Contains("Minimo") Then DtResult.Columns.Add("Minimo", GetType(Double))
        For Each lDr In DtResult.Select()
          ' Single quotes in IDFactor are doubled to keep the Select filter valid. For example,
          ' A'1 becomes the filter IDFactor = 'A''1'. When nothing matches, Minimo stays DBNull,
          ' and when several rows match, the first one wins.
          LDrFind = MDsDatos.Tables("FactorMin").Select("IDFactor = '" & Replace(lDr.Item("IDFactor").ToString(), "'", "''") & "'")
          If LDrFind.Length > 0 Then
            lDr.Item("Minimo") = LDrFind(0).Item("Minimo")
          End If
        Next
        ' AcceptChanges marks the merged values as unchanged, so the added minima do not show up
        ' as pending edits of the dataset.
        DtResult.AcceptChanges()
        GrdMaxFactor.DataSource = DtResult
      End If
      ' Turns on the grid's total row.
      GrdMaxFactor.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True

      GrdEvalOper.DataSource = Nothing
      GrdEvalOper.DataSource = MDsDatos.Tables("EvalOper")
      GrdEvalOper.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True

    ElseIf RdEvalPropuesta.Checked Then
      SplEvalPropues.Visible = True

      GrdMaxFactor.DataSource = Nothing
      GrdMaxFactor.DataSource = MDsDatos.Tables("FactorMax")
      GrdMaxFactor.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True

      GrdEvalOper.DataSource = Nothing
      GrdEvalOper.DataSource = MDsDatos.Tables("EvalOper")
      GrdEvalOper.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True

      GrdEvalOficio.DataSource = Nothing
      ' The trade grid and the factor grid are bound to the same EvalOficio table, and the name
      ' differs only in case.
      GrdEvalOficio.DataSource = MDsDatos.Tables("EvalOficio")
      GrdEvalOficio.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True

      GrdEvalFactor.DataSource = Nothing
      GrdEvalFactor.DataSource = MDsDatos.Tables("Evaloficio")
      GrdEvalFactor.TotalRow = Janus.Windows.GridEX.InheritableBoolean.True

    End If
  End Sub


#End Region

  ''' <summary>
  ''' Borra el grafico y los items de los grids
  ''' </summary>
  ''' <remarks></remarks>
  Public Sub ClearControls()
    'Borra los datos que están cargados
    CtrlGraphic1.ChartGraphic.Series.Clear()
    ' Legend and Caption are set to Nothing, so the next BuildGraphic creates them again through
    ' LoadGraphicLegend and LoadGraphicTitle.
    CtrlGraphic1.ChartGraphic.Legend = Nothing
    CtrlGraphic1.ChartGraphic.Caption = Nothing

    ChkVer3D.Enabled = False
    ChkVerLeyenda.Enabled = False
    ChkVerResultados.Enabled = False
    GrdMaxFactor.DataSource = Nothing
    ' Grid columns are cleared so the next binding builds its columns from whatever table is
    ' assigned, rather than keeping columns from a previous layout.
    GrdMaxFactor.Columns.Clear()
    GrdEvalFactor.DataSource = Nothing
    GrdEvalFactor.Columns.Clear()
    GrdEvalOficio.DataSource = Nothing
    GrdEvalOficio.Columns.Clear()
    GrdEvalOper.DataSource = Nothing
    GrdEvalOper.Columns.Clear()

  End Sub

  Private Sub BuildLblError()
    ' The label is created only once. Repeated failures while it is still present change nothing,
    ' including the options frame and results panel.
    If Not Me.Controls.ContainsKey("LblError") Then
      Dim Lbl As New Engine.UI.Label
      Lbl.Name = "LblError"
      Lbl.Text = "No hay datos para representar el gráfico."
      Lbl.AutoSize = False
      Me.Controls.Add(Lbl)
      Dim CFont As New Font("Verdana", 34, FontStyle.Italic)
      Lbl.Font = CFont
      Lbl.ForeColor = Color.DodgerBlue
      Lbl.TextAlign = ContentAlignment.MiddleCenter
      ' The label fills the control and is brought to the front, covering the chart. The options
      ' frame is hidden and the results panel is closed.
      Lbl.Dock = DockStyle.Fill
      Lbl.BringToFront()
      Lbl.Show()
      FrmOpciones.Visible = False
      Me.UIPnlResult.Closed = True
    End If
  End Sub

  Private Sub CheckLblError()
    ' The label and the font created in BuildLblError are looked up by key and disposed after
    ' removal, and the options frame is shown again. Nothing happens when there is no label.
    If Me.Controls.ContainsKey("LblError") Then
      ' RemoveByKey detaches the label from Controls. The label and its font are then disposed.
      Dim Lbl As Control = Me.Controls("LblError")
      Dim CFont As Font = Lbl.Font
      Me.Controls.RemoveByKey("LblError")
      Lbl.Dispose()
      CFont.Dispose()
      FrmOpciones.Visible = True
    End If
  End Sub

  ''' <summary>
  ''' Función que carga las diferentes clases de gráficos que se van a utilizar.
  ''' </summary>
  ''' <param name="sender"></param>
  ''' <param name="e"></param>
  ''' <remarks></remarks>

  Private Sub CtrlGrafico_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
    ' The flag brackets LoadEnums so that the combo's ValueChanged raised during loading does not
    ' rebuild the chart.
    MBlnLoad = True
    ' In the designer the style task is not run, so the combo stays empty there.
    If Not Me.DesignMode Then
      LoadEnums()

    End If
    MBlnLoad = False
  End Sub

  ''' <summary>
  ''' Each option checkbox is forwarded to its Cambiar method with the new state.
  ''' </summary>
  Private Sub ChkVerResultados_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkVerResultados.CheckedChanged
    CambiarResultados(ChkVerResultados.Checked)
  End Sub

  Private Sub ChkVer3D_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkVer3D.CheckedChanged
    Cambiar3D(ChkVer3D.Checked)
  End Sub

  Private Sub ChkVerLeyenda_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkVerLeyenda.CheckedChanged
    CambiarLeyenda(ChkVerLeyenda.Checked)
  End Sub

  Private Sub ChkVerValoresPuntos_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkVerValoresPuntos.CheckedChanged
    CambiarValoresPuntos(ChkVerValoresPuntos.Checked)
  End Sub

  Private Sub UiPanelManager1_PanelClosedChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Dock.PanelActionEventArgs) Handles UiPanelManager1.PanelClosedChanged
    ' When the user closes the results panel directly, the checkbox is unchecked to match. That
    ' raises CambiarResultados(False), which only closes the already closed panel.
    If e.Panel.Name = "UIPnlResult" Then
      If e.Panel.Closed Then
        ChkVerResultados.Checked = False
      End If
    End If
  End Sub

  Private Sub CmbEstiloGrafico_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbEstiloGrafico.ValueChanged
    ' Changing the style rebuilds only the series with the new Theme. Axes, title and grids are
    ' left as they are, and an exception here is not caught.
    If Not MBlnLoad AndAlso MDsDatos IsNot Nothing Then
      BuildGraphicInt()
    End If
  End Sub

  Private Sub RdEvalPropuesta_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdEvalPropuesta.CheckedChanged

    ' Moving focus away from the radio button makes it raise Validated, which is where the chart
    ' is actually rebuilt for the new mode.
    ChkVerResultados.Focus()

  End Sub

  ''' <summary>
  ''' Handles both radio buttons. Only the series are rebuilt, so the grids keep the tables of the
  ''' previous mode until LoadDtResultados runs again, for example through the results checkbox.
  ''' </summary>
  Private Sub RdEvalPropuesta_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RdSoloPerfilEval.Validated, RdEvalPropuesta.Validated
    If MDsDatos IsNot Nothing Then
      Try
        BuildGraphicInt()
      Catch ex As Exception
        ' A failed rebuild shows the same error label as BuildGraphic, but does not remove an
        ' existing label after a later successful rebuild.
        BuildLblError()
      End Try
    End If
  End Sub
End Class
