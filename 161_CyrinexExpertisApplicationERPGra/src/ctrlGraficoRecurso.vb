' Builds a bar-style chart of how busy each resource is on one day. The host sets Fecha and
' DataGraphic before the control loads. On Load, outside design mode, LoadData sums the Duracion
' values for each IDRecurso of the raw table into MDataGraphic. LoadGraphicAxes then rebuilds the
' axes, BuildGraphicInt turns each summed row into one chart point, and LoadGraphicTitle writes
' the date caption. AccionForm simply passes through the embedded chart control's value.
Option Compare Text
Option Explicit On

''' <summary>
''' Chart point that also stores the resource ID, so the ID travels with each point alongside its
''' Label.
''' </summary>
Public Class DataPointSpecial
    Inherits Infragistics.Windows.Chart.DataPoint
    Public IDRecurso As String
End Class

Public Class CtrlGraficoRecurso

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#Region "CtrlGraficoRecurso Public Properties"

    Private MFecha As Date
    Private MData As DataTable
    Private MDataGraphic As DataTable

    ReadOnly Property AccionForm() As Boolean
        Get
            Return CtrlGraphicRecurso1.AccionForm
        End Get
    End Property

    ''' <summary>
    ''' Only used for the caption text. If it is never set, the caption shows the Date default
    ''' value.
    ''' </summary>
    WriteOnly Property Fecha() As Date
        Set(ByVal Value As Date)
            MFecha = Value
        End Set
    End Property

    ''' <summary>
    ''' The table given here is stored as the raw rows (MData) that LoadData aggregates.
    ''' MDataGraphic is only ever built by LoadData. It must be set before Load, or LoadData fails
    ''' on MData.Select.
    ''' </summary>
    WriteOnly Property DataGraphic() As DataTable
        Set(ByVal Value As DataTable)
            MData = Value
        End Set
    End Property
#End Region

#Region "CtrlGraficoRecurso Private Methods"

    Private Sub LoadData()
        Dim DtFind() As DataRow
        Dim DR As DataRow
        Dim DRFind As DataRow
        Dim RowAux As DataRow
        Dim IDRecurso As String = String.Empty

        ' The embedded control receives the unaggregated rows. Only the chart gets the summed
        ' table.
        CtrlGraphicRecurso1.DataOcupacion = MData

        MDataGraphic = New DataTable

        MDataGraphic.Columns.Add("IDRecurso", GetType(String))
        MDataGraphic.Columns.Add("DescRecurso", GetType(String))
        MDataGraphic.Columns.Add("Ocupacion", GetType(Integer))

        ' A total is computed only when the ID differs from the previous row's. If one ID's rows
        ' are split apart by other IDs, that ID is totalled and added again for each separate run.
        ' Example: rows A 30, A 45, B 60 give A 75 and B 60.
        For Each DR In MData.Select
            If IDRecurso <> DR("IDRecurso") Then
                ' Single quotes are doubled so an ID containing a quote still forms a valid filter
                ' expression.
                DtFind = MData.Select("IDRecurso = '" & Convert.ToString(DR("IDRecurso")).Replace("'", "''") & "'")

                If DtFind.Length > 0 Then
                    RowAux = MDataGraphic.NewRow
                    RowAux("IDRecurso") = DR("IDRecurso")
                    RowAux("DescRecurso") = DR("DescRecurso")
                    RowAux("Ocupacion") = 0

                    For Each DRFind In DtFind
                        RowAux("Ocupacion") += DRFind("Duracion")
                    Next

                    MDataGraphic.Rows.Add(RowAux)
                End If

                IDRecurso = CStr(DR("IDRecurso"))
            End If
        Next

        ' Marks the built rows as unchanged, so the table carries no pending additions.
        MDataGraphic.AcceptChanges()
    End Sub

    Public Sub BuildGraphicInt()
        ' With no data the method returns and leaves any existing series on the chart untouched.
        If Not MDataGraphic Is Nothing AndAlso MDataGraphic.Rows.Count > 0 Then
            ' Clears the old series first so that repeated calls do not stack duplicate series.
            CtrlGraphicRecurso1.ChartGraphic.Series.Clear()
            CtrlGraphicRecurso1.ChartGraphic.Theme = "ThemePark"


            Dim Serie As New Infragistics.Windows.Chart.Series

            Serie.Name = "Recursos"

            Serie.ChartType = CType(5, Infragistics.Windows.Chart.ChartType)

            Dim ParameterNone As New Infragistics.Windows.Chart.ChartParameter

            ParameterNone.Type = CType(8, Infragistics.Windows.Chart.ChartParameterType)
            ParameterNone.Value = 0.5

            Serie.ChartParameters.Add(ParameterNone)

            Serie.Marker = New Infragistics.Windows.Chart.Marker
            Serie.Marker.MarkerSize = 0.15
            Serie.Marker.Type = CType(1, Infragistics.Windows.Chart.MarkerType)

            Serie.Label = "Recursos"

            Dim Animation As New Infragistics.Windows.Chart.Animation
            ' The bars start animating two seconds after layout and grow over a further two
            ' seconds.
            Animation.BeginTime = New TimeSpan(0, 0, 2)
            Animation.AccelerationRatio = 1
            Animation.Duration = New Windows.Duration(New TimeSpan(0, 0, 2))


            Serie.Animation = Animation

            Dim DP As DataPointSpecial
            ' An empty filter with sort "IDRecurso" orders the points by resource ID, whatever
            ' order LoadData added them in.
            For Each DR As DataRow In MDataGraphic.Select("", "IDRecurso")
                DP = New DataPointSpecial

                DP.Label = CStr(DR("IDRecurso"))
                DP.Value = CDbl(DR("Ocupacion"))
                DP.IDRecurso = CStr(DR("IDRecurso"))
                DP.ToolTip = "Recurso: " & DR("DescRecurso")

                Serie.DataPoints.Add(DP)
            Next

            CtrlGraphicRecurso1.ChartGraphic.Series.Add(Serie)

            CtrlGraphicRecurso1.ChartGraphic.UpdateLayout()
            ' The chart is laid out and refreshed once, after all points are in the series.
            CtrlGraphicRecurso1.ChartGraphic.DataSourceRefresh()
            CtrlGraphicRecurso1.ChartGraphic.Refresh()

            CtrlGraphicRecurso1.ChartGraphic.Legend.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Discards any previous axes and adds a primary X and a primary Y axis. Each has one stripe
    ''' and its own two-second animation starting at once.
    ''' </summary>
    Private Sub LoadGraphicAxes()
        CtrlGraphicRecurso1.ChartGraphic.Axes.Clear()

        'Eje X
        Dim XAxis As New Infragistics.Windows.Chart.Axis
        XAxis.AxisType = Infragistics.Windows.Chart.AxisType.PrimaryX

        Dim Animation As New Infragistics.Windows.Chart.Animation
        Animation.BeginTime = New TimeSpan(0, 0, 0)
        Animation.Duration = New Windows.Duration(New TimeSpan(0, 0, 2))

        XAxis.Stripes.Add(New Infragistics.Windows.Chart.Stripe)

        XAxis.Animation = Animation
        CtrlGraphicRecurso1.ChartGraphic.Axes.Add(XAxis)

        'Eje Y
        Dim YAxis As New Infragistics.Windows.Chart.Axis
        YAxis.AxisType = Infragistics.Windows.Chart.AxisType.PrimaryY

        Dim Animation2 As New Infragistics.Windows.Chart.Animation
        Animation2.BeginTime = New TimeSpan(0, 0, 0)
        Animation2.Duration = New Windows.Duration(New TimeSpan(0, 0, 2))

        YAxis.Stripes.Add(New Infragistics.Windows.Chart.Stripe)

        YAxis.Animation = Animation2
        CtrlGraphicRecurso1.ChartGraphic.Axes.Add(YAxis)
    End Sub

    Private Sub LoadGraphicTitle()
        ' The caption is replaced with a fresh object rather than edited, so no earlier caption
        ' settings carry over.
        CtrlGraphicRecurso1.ChartGraphic.Caption = Nothing
        CtrlGraphicRecurso1.ChartGraphic.Caption = New Infragistics.Windows.Chart.Caption

        CtrlGraphicRecurso1.ChartGraphic.Caption.Text = "Ocupación de Recursos Día: " & MFecha

        CtrlGraphicRecurso1.ChartGraphic.Caption.FontSize = 24
        CtrlGraphicRecurso1.ChartGraphic.Caption.FontStyle = Windows.FontStyles.Italic
        CtrlGraphicRecurso1.ChartGraphic.Caption.FontFamily = New Windows.Media.FontFamily("Georgia")
    End Sub
#End Region

    Private Sub CtrlGraficoRecurso_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            ' Order matters here. BuildGraphicInt reads the MDataGraphic that LoadData creates,
            ' and it draws nothing if it runs before LoadData.
            LoadData()

            LoadGraphicAxes()

            BuildGraphicInt()

            LoadGraphicTitle()
        End If

    End Sub
End Class
