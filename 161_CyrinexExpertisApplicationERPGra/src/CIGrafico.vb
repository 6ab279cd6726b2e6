' Shows a single chart through CtrlGrafico1 and lets the user rebuild it through the base form's
' query cycle. On load, the form registers an action that opens the chart configuration form. It
' applies any GraphicInfo passed as Params, runs Execute once, and then locks the area combo
' according to ProgramInfo.Alias. MBlnLoad is True only until that first Execute returns, so
' LoadGrafico skips validation and BuildGraphic during it. Later query runs check the combos
' before drawing, and clearing the filter clears the chart control.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.General

Public Class CIGrafico

    Private BdConfig As BusinessData
    ''' <summary>
    ''' True while LoadParams runs; LoadGrafico only validates and builds the chart once this is
    ''' False.
    ''' </summary>
    Private MBlnLoad As Boolean = True

#Region " Métodos Privados "

    Private Sub LoadFormActions()

        FormActions.Add("Configuración Gráficos", New ActionProcedure(AddressOf VerConfiguraciones), ExpertisApp.GetIcon("column-chart.ico", Nothing))

    End Sub

    Private Sub LoadParams()

        If Not Params Is Nothing Then
            Dim MinfoGrafico As GraphicInfo
            ' Params must be a GraphicInfo here; CType throws if a non-null value of another type
            ' was passed.
            MinfoGrafico = CType(Params, GraphicInfo)
            ' Results and legend are forced on, whatever the caller set.
            MinfoGrafico.FilterOptions.VerResultados = True
            MinfoGrafico.FilterOptions.VerLeyenda = True
            ' When the caller turned filter options off, the whole first command bar is disabled.
            If Not MinfoGrafico.FilterOptions.OptionsEnabled Then UiCommandManager1.CommandBars.Item(0).Enabled = False
            CtrlGrafico1.CtrlGraphicInfo = MinfoGrafico
        End If

        ' Runs even without Params, and before LoadTipoForm, so the alias-based area is not yet
        ' set during this first run.
        Execute()

        MBlnLoad = False

    End Sub

    Private Sub LoadTipoForm()

        ' Each known alias fixes the chart area and disables both the area and entity combos; any
        ' other alias leaves them editable.
        Select Case ProgramInfo.Alias
            Case "GRAPHCOMP"

                CtrlGrafico1.CmbArea.Value = 1
                CtrlGrafico1.CmbArea.Enabled = False
                CtrlGrafico1.CmbEntidad.Enabled = False

            Case "GRAPHCOMPVENTA"

                CtrlGrafico1.CmbArea.Value = 3
                CtrlGrafico1.CmbArea.Enabled = False
                CtrlGrafico1.CmbEntidad.Enabled = False

            Case "GRAPHCOMER"

                CtrlGrafico1.CmbArea.Value = 0
                CtrlGrafico1.CmbArea.Enabled = False
                CtrlGrafico1.CmbEntidad.Enabled = False

            Case "GRAPHFINAN"

                CtrlGrafico1.CmbArea.Value = 2
                CtrlGrafico1.CmbArea.Enabled = False
                CtrlGrafico1.CmbEntidad.Enabled = False

        End Select

    End Sub

    Private Sub LoadGrafico()

        If MBlnLoad = False Then

            ' Only one of entity or area is required; the message appears only when both are
            ' empty.
            If [Global].Length(CtrlGrafico1.CmbEntidad.Value) = 0 AndAlso [Global].Length(CtrlGrafico1.CmbArea.Value) = 0 Then
                ExpertisApp.GenerateMessage("La entidad o el Area es Obligatoria", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            If [Global].Length(CtrlGrafico1.CmbSentencia.Value) = 0 Then
                ExpertisApp.GenerateMessage("La Sentencia es Obligatoria.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            If [Global].Length(CtrlGrafico1.CmbTipoGrafico.Value) = 0 Then
                ExpertisApp.GenerateMessage("El Tipo de Gráfico es Obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            Else
                ' BuildGraphic is reached only after all three checks pass.
                CtrlGrafico1.BuildGraphic()
            End If

        End If

        ' Reached either while MBlnLoad is True or after a successful build; a failed check exits
        ' before this binding.
        Dim dtGrafico As New DataTable
        BindEditEvents(dtGrafico)

    End Sub

    Private Sub LoadControls()

        ' Repeated on each activation, not only at load.
        UiCommandManager1.CommandBars(0).Commands("Export").Visible = Janus.Windows.UI.InheritableBoolean.False
        UiCommandManager1.CommandBars(0).Commands("Search").Visible = Janus.Windows.UI.InheritableBoolean.False
        UiCommandManager1.CommandBars(0).Commands("Print").Visible = Janus.Windows.UI.InheritableBoolean.False

    End Sub

    Private Sub ClearControls()

        CtrlGrafico1.ClearControls()

    End Sub

    Private Sub VerConfiguraciones()

        ExpertisApp.OpenForm("GRDGRAPH", Nothing, Nothing, Nothing)

    End Sub

#End Region

#Region " Ciclo de vida del Formulario "

    Private Sub CIGrafico_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        LoadControls()

    End Sub

    Private Sub CIGrafico_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If Not Me.DesignMode Then

            LoadFormActions()
            LoadParams()
            LoadTipoForm()

        End If

    End Sub

    Private Sub CIGrafico_QueryExecuting(ByVal sender As Object, ByRef e As Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting

        LoadGrafico()

    End Sub

    Private Sub CIGrafico_FilterCleared(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared

        ClearControls()

    End Sub

#End Region

End Class
