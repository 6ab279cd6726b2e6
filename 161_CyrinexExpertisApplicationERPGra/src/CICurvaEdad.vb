' Shows an age-curve chart for employees from the filter fields on this form: company, section,
' cut-off date, disability and sex. Load fills the filter defaults and disables the chart options.
' Each QueryExecuting event reads the filter, runs the curve query as a task and, when rows come
' back, builds the chart and appends the average age to its caption. FilterCleared puts the date
' and the two combos back to their defaults, and Activated hides some toolbar commands.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.RH.Graphics

Public Class CICurvaEdad
    Inherits CIMnto


    ''' <summary>
    ''' A new filter object is built from the current control values on every read, so it is never
    ''' cached. An unset company or section becomes an empty string, and an empty combo becomes -1.
    ''' </summary>
    Public ReadOnly Property FilOper() As DataFilterCurvaEdad
        Get
            Dim Fil As New DataFilterCurvaEdad

            Fil.IDEmpresa = Nz(AdvEmpresa.Value, String.Empty)
            Fil.IDSeccion = Nz(AdvSección.Value, String.Empty)
            Fil.Fecha = Nz(ClbFechaHasta.Value, Nothing)
            Fil.Discapacidad = Nz(CmbDiscapacidad.Value, -1)
            Fil.Sexo = Nz(CmbSexo.Value, -1)

            Return Fil
        End Get
    End Property

    ''' <summary>
    ''' This runs on every activation, so the Print, Export and ExecuteActions commands on the first
    ''' command bar stay hidden each time the form regains focus.
    ''' </summary>
    Private Sub LoadFormButtons()
        UiCommandManager1.CommandBars(0).Commands("Print").Visible = Janus.Windows.UI.InheritableBoolean.False
        UiCommandManager1.CommandBars(0).Commands("Export").Visible = Janus.Windows.UI.InheritableBoolean.False
        UiCommandManager1.CommandBars(0).Commands("ExecuteActions").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    ''' <summary>
    ''' The chart options are enabled and the chart is refreshed before the query runs, so they are
    ''' enabled even if no rows come back. The filter built here matches FilOper field for field.
    ''' </summary>
    Private Sub LoadGraphic()
        CtrlGrafico1.FrmOpciones.Enabled = True
        CtrlGrafico1.CtrlGraphic1.ChartGraphic.Refresh()
        CtrlGrafico1.CtrlGraphic1.ChartGraphic.DataSourceRefresh()
        CtrlGrafico1.CtrlGraphic1.UpdateLayout()
        CtrlGrafico1.CtrlGraphic1.IsEnabled = True
        CtrlGrafico1.CtrlGraphic1.ChartGraphic.IsEnabled = True

        Dim obj As New Business.RH.Graphics
        Dim Dtpiramide As DataTable
        Dim Fil As New DataFilterCurvaEdad

        Fil.IDEmpresa = Nz(AdvEmpresa.Value, String.Empty)
        Fil.IDSeccion = Nz(AdvSección.Value, String.Empty)
        Fil.Fecha = Nz(ClbFechaHasta.Value, Nothing)
        Fil.Discapacidad = Nz(CmbDiscapacidad.Value, -1)
        Fil.Sexo = Nz(CmbSexo.Value, -1)

        Dtpiramide = ExecuteTask(Of DataFilterCurvaEdad, DataTable)(AddressOf EjecutarCurvaEdad, Fil)

        ' When the result is Nothing or has no rows, the chart is not rebuilt and the caption is
        ' left unchanged.
        If Not (Dtpiramide Is Nothing) AndAlso Dtpiramide.Rows.Count > 0 Then

            CtrlGrafico1.BuildGraphic(Dtpiramide)

            CtrlGrafico1.CtrlGraphic1.ChartGraphic.Refresh()
            CtrlGrafico1.CtrlGraphic1.ChartGraphic.DataSourceRefresh()
            CtrlGrafico1.CtrlGraphic1.UpdateLayout()

            BindEditEvents(Dtpiramide)

            Dim EdadMedia As Double
            ' The average age is computed from the same table that feeds the chart.
            EdadMedia = ExecuteTask(Of DataTable, Double)(AddressOf ObtenerEdadMedia, Dtpiramide)

            ' The += appends this suffix to whatever caption text is present after BuildGraphic.
            CtrlGrafico1.CtrlGraphic1.ChartGraphic.Caption.Text += " / Edad Media: " & EdadMedia

        End If
    End Sub

    ''' <summary>
    ''' The combos get -1, the same value FilterCleared restores and the filter falls back to. Chart
    ''' options stay disabled until LoadGraphic first runs.
    ''' </summary>
    Private Sub LoadDefaultValues()
        ClbFechaHasta.Value = Today.Date

        CmbDiscapacidad.DataSource = EnumData.EnumView("enumRHDiscapacidad")
        CmbDiscapacidad.Value = -1

        CmbSexo.DataSource = EnumData.EnumView("enumRHSexo")
        CmbSexo.Value = -1

        CtrlGrafico1.FrmOpciones.Enabled = False
    End Sub

    Private Sub CICurvaEdad_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        LoadFormButtons()
    End Sub

    Private Sub CICurvaEdad_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        ClbFechaHasta.Value = Today.Date
        CmbDiscapacidad.Value = -1
        CmbSexo.Value = -1
    End Sub

    Private Sub CICurvaEdad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadDefaultValues()
    End Sub

    Private Sub CICurvaEdad_QueryExecuting(ByVal sender As System.Object, ByRef e As QueryExecutingEventArgs) Handles Me.QueryExecuting
        LoadGraphic()
    End Sub

End Class
