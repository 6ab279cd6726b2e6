' Maintains one evaluation record, showing its lines split by grouping tab, its objectives, and a
' per-job result table. On load it registers two data sources: evaluation lines linked by
' IDEvaluacion, and company job values linked by IDEmpresa. On each navigation it rebuilds the
' tabs from the current company's groupings and adds two fixed tabs, Objetivo and Resultado. A
' grouping tab filters the shared evaluation lines into Grid, with columns shown according to
' flags carried in the tab's Tag. The Resultado tab rebuilds mdtResultadoEvaluacion and
' mdtOficios, lays out one column set per job, then fills one row per factor comparing theoretical
' and evaluated values. The columns must therefore be built before the rows are loaded.
Option Compare Text
Option Strict Off
Imports Cyrinex.Expertis.Engine.DatosGenerales
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Global
Imports Janus.Windows.GridEX

Public Class MntoEvaluaciones
    ''' <summary>
    ''' Evaluation lines linked by IDEvaluacion; its Data is filtered per grouping tab for Grid and
    ''' copied whole when results are computed.
    ''' </summary>
    Private ndEvaluaciones As Cyrinex.Expertis.Engine.UI.ProviderNeededData
    ''' <summary>
    ''' Theoretical values per company, job and factor; CargarResultadoEvaluacion reads the Valor
    ''' column from a copy of its Data.
    ''' </summary>
    Private ndValores As Cyrinex.Expertis.Engine.UI.NeededData
    ''' <summary>
    ''' Pivot table recreated by ADDGridColumns: IDFactor, Agrupacion and DescFactor, then one
    ''' Double "&lt;IDOficio&gt;_T" and "&lt;IDOficio&gt;_O" column per job; the "_I" indicator
    ''' column exists only in the grid.
    ''' </summary>
    Private mdtResultadoEvaluacion As DataTable
    ''' <summary>
    ''' Jobs returned by the last GetOficios call; CargarResultadoEvaluacion loops over it, so it
    ''' must match the columns added to mdtResultadoEvaluacion in the same pass.
    ''' </summary>
    Private mdtOficios As DataTable

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' Used as image indexes (Buena = 0, Mala = 1) both for column set headers and for the
    ''' indicator cells of GridResultados.
    ''' </summary>
    Private Enum IconoValoracion
        Buena
        Mala
    End Enum

    ''' <summary>
    ''' Display flags for one grouping tab, built from a vRHEvalAgrup row and stored in the tab's
    ''' Tag so Evaluaciones can read them when the tab is selected.
    ''' </summary>
    Private Class TagAgrupacion

        Public MostrarMarca, MostrarValoracion As Boolean
        Public MostrarTexto1, MostrarTexto2 As Boolean
        Public MostrarAgrupacion1, MostrarAgrupacion2, MostrarAgrupacion3 As Boolean
        Public MostrarSugerencias As Boolean

        ''' <summary>
        ''' Each flag falls back to False when the column is null; MostrarTexto1 is True if either
        ''' MostrarDetalle or MostrarTexto1 is set, e.g. MostrarDetalle null and MostrarTexto1 True
        ''' gives True.
        ''' </summary>
        Public Sub New(ByVal dr As DataRow)
            Me.MostrarMarca = Nz(dr("MostrarMarca"), False)
            Me.MostrarValoracion = Nz(dr("MostrarValoracion"), False)
            Me.MostrarTexto1 = Nz(dr("MostrarDetalle"), False)
            If Not Me.MostrarTexto1 Then
                Me.MostrarTexto1 = Nz(dr("MostrarTexto1"), False)
            End If
            Me.MostrarTexto2 = Nz(dr("MostrarTexto2"), False)
            Me.MostrarAgrupacion1 = Nz(dr("MostrarAgrupacion1"), False)
            Me.MostrarAgrupacion2 = Nz(dr("MostrarAgrupacion2"), False)
            Me.MostrarAgrupacion3 = Nz(dr("MostrarAgrupacion3"), False)
            Me.MostrarSugerencias = Nz(dr("MostrarSugerencias"), False)
        End Sub
    End Class

    Private Sub MntoEvaluaciones_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Data sources and grid layouts are set up only at run time, never in the designer.
        If Not Me.DesignMode Then

            ' The data items must be registered before any navigation, because ConfigTab and
            ' Evaluaciones read ndEvaluaciones.Data.
            LoadNeededData()
            LoadConfigGridEvaluaciones()

            LoadConfigGridResultadoEvaluacion()

            'Marco esta opcion que es la que aparece por defecto
            optOficioOperario.Checked = True

        End If
    End Sub

    ''' <summary>
    ''' Both sources use Master relation mode with the same field on each side: evaluation lines
    ''' follow the record's IDEvaluacion, job values follow its IDEmpresa.
    ''' </summary>
    Private Sub LoadNeededData()
        ndEvaluaciones = New Cyrinex.Expertis.Engine.UI.ProviderNeededData
        ndEvaluaciones.Name = "EvalOperarioLinea"
        ndEvaluaciones.EntityName = "RHEvalOperarioLinea"
        ndEvaluaciones.PrimaryDataFields = New String() {"IDEvaluacion"}
        ndEvaluaciones.SecondaryDataFields = New String() {"IDEvaluacion"}
        ndEvaluaciones.RelationMode = Engine.RelationMode.Master
        ndEvaluaciones.ViewName = "vRHEvalOperarioLinea"
        Me.AddDataItem(ndEvaluaciones)

        ndValores = New Cyrinex.Expertis.Engine.UI.NeededData
        ndValores.Name = "RHEvalOficioEmpresa"
        ndValores.EntityName = "RHEvalOficioEmpresa"
        ndValores.PrimaryDataFields = New String() {"IDEmpresa"}
        ndValores.SecondaryDataFields = New String() {"IDEmpresa"}
        ndValores.RelationMode = Engine.RelationMode.Master
        ndValores.ViewName = "tbRHEvalOficioEmpresa"
        Me.AddDataItem(ndValores)
    End Sub

    ''' <summary>
    ''' Clears and recreates the fixed Grid layout; most columns start hidden, and Evaluaciones
    ''' later toggles them per tab, looking them up by these exact keys.
    ''' </summary>
    Private Sub LoadConfigGridEvaluaciones()

        Me.Grid.Columns.Clear()
        Me.Grid.Columns.Add("IDEvaluacion", Janus.Windows.GridEX.ColumnType.Text).Visible = False
        Me.Grid.Columns.Add("IDEvalAgrup", Janus.Windows.GridEX.ColumnType.Text).Visible = False
        Me.Grid.Columns.Add("Agrupacion1", Janus.Windows.GridEX.ColumnType.Text).Visible = False
        Me.Grid.Columns.Add("Agrupacion2", Janus.Windows.GridEX.ColumnType.Text).Visible = False
        Me.Grid.Columns.Add("Agrupacion3", Janus.Windows.GridEX.ColumnType.Text).Visible = False
        Me.Grid.Columns.Add("IDValor", Janus.Windows.GridEX.ColumnType.Text).Visible = False
        Me.Grid.Columns.Add("DescValor", Janus.Windows.GridEX.ColumnType.Text)
        Me.Grid.Columns.Add("Marca", Janus.Windows.GridEX.ColumnType.CheckBox).Visible = False
        Me.Grid.Columns.Add("Factor", Janus.Windows.GridEX.ColumnType.ImageAndText).Visible = False
        Me.Grid.Columns.Add("VerTexto1", Janus.Windows.GridEX.ColumnType.Image).Visible = False
        Me.Grid.Columns.Add("Texto1", Janus.Windows.GridEX.ColumnType.Text).Visible = False
        Me.Grid.Columns.Add("VerTexto2", Janus.Windows.GridEX.ColumnType.Image).Visible = False
        Me.Grid.Columns.Add("Texto2", Janus.Windows.GridEX.ColumnType.Text).Visible = False

        Me.Grid.Columns("DescValor").EditType = Janus.Windows.GridEX.EditType.NoEdit
        Me.Grid.Columns("DescValor").ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
        Me.Grid.Columns("Marca").Width = 25
        Me.Grid.Columns("Factor").Width = 40
        ' Image index 2 is the icon clicked in Grid_Click to open the text of Texto1 or Texto2.
        Me.Grid.Columns("VerTexto1").ImageIndex = 2
        Me.Grid.Columns("VerTexto1").Width = 22
        Me.Grid.Columns("VerTexto2").ImageIndex = 2
        Me.Grid.Columns("VerTexto2").Width = 22
        ' The tooltip of VerTexto2 also serves as the title of the text dialog opened from
        ' Grid_Click.
        Me.Grid.Columns("VerTexto2").CellToolTipText = ExpertisApp.Traslate("Apoyos requeridos")
        Me.Grid.Columns("Texto2").CellToolTipText = ExpertisApp.Traslate("Apoyos requeridos")

    End Sub

    ''' <summary>
    ''' The result grid is read-only and keeps the row order it is given; column sets let each job's
    ''' three columns sit under a single header.
    ''' </summary>
    Private Sub LoadConfigGridResultadoEvaluacion()

        Me.GridResultados.AllowAddNew = InheritableBoolean.False
        Me.GridResultados.AllowDelete = InheritableBoolean.False
        Me.GridResultados.RowHeaders = InheritableBoolean.False

        Me.GridResultados.AutomaticSort = False
        Me.GridResultados.GridLines = GridLines.Horizontal

        Me.GridResultados.RootTable.CellLayoutMode = CellLayoutMode.UseColumnSets
        Me.GridResultados.RootTable.ColumnSetRowCount = 1
        Me.GridResultados.RootTable.HeaderLines = 1
        Me.GridResultados.RootTable.ColumnSetHeaderLines = 1

    End Sub

    ''' <summary>
    ''' Lists jobs of the current record's company plus jobs with no company, e.g. IDEmpresa 5
    ''' matches rows with IDEmpresa 5 or null.
    ''' </summary>
    Private Sub AdvIDOficioProp_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDOficioProp.SetPredefinedFilter
        Dim fil As Cyrinex.Expertis.Engine.Filter
        fil = New Filter(FilterUnionOperator.Or)
        fil.Add("IDEmpresa", FilterOperator.Equal, CurrentRow("IDEmpresa"))
        fil.Add(New IsNullFilterItem("IDEmpresa", True))
        e.Filter.Add(fil)
    End Sub

#Region " Cargar Datos "

    ''' <summary>
    ''' Tabs are rebuilt for the new record first, so ConfigTab then acts on the freshly selected
    ''' tab.
    ''' </summary>
    Private Sub MntoEvaluaciones_Navigated(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles MyBase.Navigated

        Me.ConfigTabPage()
        Me.ConfigTab()

    End Sub

    ''' <summary>
    ''' Appending String.Empty turns a null text into an empty string, so the text box is assigned
    ''' only when the dialog returns a different value.
    ''' </summary>
    Private Sub btnComentarios_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnComentarios.Click
        Dim str As String
        str = General.AbrirObservaciones(Me.txtComentarios.Text & String.Empty, Me.lblComentarios.Text, False)
        If (Me.txtComentarios.Text & String.Empty <> str) Then
            Me.txtComentarios.Text = str
        End If
    End Sub

    ''' <summary>
    ''' Recreates the tabs for the current record. With no record, Grid and tabs are hidden. With no
    ''' company, they are hidden and a warning is shown. When the company has no groupings, no tab
    ''' is added at all, not even the two fixed ones.
    ''' </summary>
    Private Sub ConfigTabPage()
        Dim dtAgrup As DataTable
        Dim dr As DataRow
        Dim tbp As Janus.Windows.UI.Tab.UITabPage

        Me.TabAgrup.TabPages.Clear()

        If Not Me.CurrentRow Is Nothing Then

            Me.TabAgrup.Visible = True
            Me.Grid.Visible = True

            If Length(Me.CurrentRow("IDEmpresa")) > 0 Then
                ' Groupings of the record's company, ordered by Orden, so tab order follows that
                ' column.
                dtAgrup = New BE.DataEngine().Filter("vRHEvalAgrup", New StringFilterItem("IDEmpresa", Me.CurrentRow("IDEmpresa")), , "Orden")

                If Not dtAgrup Is Nothing AndAlso dtAgrup.Rows.Count > 0 Then

                    For Each dr In dtAgrup.Rows

                        tbp = New Janus.Windows.UI.Tab.UITabPage
                        tbp.Name = "TabPage" & dr("IDEvalAgrup")
                        ' The grouping key becomes the tab Key; Evaluaciones filters lines by
                        ' IDEvalAgrup equal to this key.
                        tbp.Key = dr("IDEvalAgrup")
                        tbp.Text = dr("DescEvalAgrup")
                        tbp.Tag = New TagAgrupacion(dr)
                        Me.TabAgrup.TabPages.Add(tbp)
                    Next

                    tbp = New Janus.Windows.UI.Tab.UITabPage
                    tbp.Name = "TabPageObjetivo"
                    ' ConfigTab tells the two fixed tabs apart from grouping tabs only by the keys
                    ' "Objetivo" and "Resultado".
                    tbp.Key = "Objetivo"
                    tbp.Text = "Objetivos Evaluación"
                    Me.TabAgrup.TabPages.Add(tbp)

                    tbp = New Janus.Windows.UI.Tab.UITabPage
                    tbp.Name = "TabPageResultado"
                    tbp.Key = "Resultado"
                    tbp.Text = "Resultado Evaluación"
                    Me.TabAgrup.TabPages.Add(tbp)

                    ' The first grouping tab is selected by default.
                    Me.TabAgrup.TabPages.Item(0).Selected = True

                End If
            Else

                Me.TabAgrup.Visible = False
                Me.Grid.Visible = False
                ExpertisApp.GenerateMessage("El Operario no tiene una Empresa asignada.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            Me.TabAgrup.Visible = False
            Me.Grid.Visible = False
        End If
    End Sub

    Private Sub TabAgrup_SelectedTabChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles TabAgrup.SelectedTabChanged
        Me.ConfigTab()
    End Sub

    ''' <summary>
    ''' Shows the panel for the selected tab. Because of Option Compare Text, the key comparisons
    ''' ignore case. Nothing is shown or changed when there is no current record, no company or no
    ''' selected tab.
    ''' </summary>
    Private Sub ConfigTab()
        Dim key As String

        If Not Me.CurrentRow Is Nothing Then

            If Length(Me.CurrentRow("IDEmpresa")) > 0 Then
                ' Both are hidden up front; only the grouping branch can turn the suggestions
                ' panel back on, through Evaluaciones.
                Me.pnlSugerenciasOperario.Visible = False
                Me.GridObjetivos.Visible = False
                If Not Me.TabAgrup.SelectedTab Is Nothing Then
                    key = Me.TabAgrup.SelectedTab.Key

                    If key = "Objetivo" Then
                        Me.pnlResultado.Visible = False
                        Me.pnlSugerenciasOperario.Visible = False
                        Me.Grid.Visible = False
                        Me.GridObjetivos.Visible = True
                        Me.GridObjetivos.Dock = DockStyle.Fill

                    ElseIf key = "Resultado" Then
                        Me.pnlResultado.Visible = True
                        Me.pnlSugerenciasOperario.Visible = False
                        Me.Grid.Visible = False
                        Me.GridObjetivos.Visible = False
                        Me.pnlResultado.Dock = DockStyle.Fill
                        ' Every visit to this tab rebuilds the result columns and rows from the
                        ' current data.
                        Me.ResultadoEvaluacion()
                    Else
                        ' Any other key is a grouping tab.
                        Me.pnlResultado.Visible = False
                        Me.Grid.Visible = True
                        Me.GridObjetivos.Visible = False
                        Me.Evaluaciones()
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Filters the shared evaluation lines to the selected grouping, sorted by OrdenValor, and sets
    ''' which Grid columns show. When the tab carries no TagAgrupacion, every flag stays False, so
    ''' only DescValor shows and no grouping is applied.
    ''' </summary>
    Private Sub Evaluaciones()
        Dim dtEvaluaciones As DataTable
        Dim fil As Cyrinex.Expertis.Engine.Filter
        Dim MostrarMarca, MostrarValoracion As Boolean
        Dim MostrarTexto1, MostrarTexto2 As Boolean
        Dim MostrarAgrupacion1, MostrarAgrupacion2, MostrarAgrupacion3 As Boolean
        Dim MostrarSugerencias As Boolean
        Dim taginfo As TagAgrupacion

        ' This is the same table held by ndEvaluaciones, so edits made in Grid land directly in
        ' its Data.
        dtEvaluaciones = Me.ndEvaluaciones.Data

        'Filtro de las lineas por agrupación
        fil = New Filter
        fil.Add("IDEvalAgrup", Trim(Me.TabAgrup.SelectedTab.Key))

        ' Only the DefaultView is filtered; the table keeps every line, which
        ' CargarResultadoEvaluacion relies on when it copies Data.
        dtEvaluaciones.DefaultView.RowFilter = fil.Compose(New AdoFilterComposer)
        dtEvaluaciones.DefaultView.Sort = "OrdenValor"

        If TypeOf Me.TabAgrup.SelectedTab.Tag Is TagAgrupacion Then
            taginfo = Me.TabAgrup.SelectedTab.Tag

            MostrarValoracion = taginfo.MostrarValoracion
            MostrarMarca = taginfo.MostrarMarca

            MostrarTexto1 = taginfo.MostrarTexto1
            MostrarTexto2 = taginfo.MostrarTexto2


            MostrarSugerencias = taginfo.MostrarSugerencias

            MostrarAgrupacion1 = taginfo.MostrarAgrupacion1
            MostrarAgrupacion2 = taginfo.MostrarAgrupacion2
            MostrarAgrupacion3 = taginfo.MostrarAgrupacion3
        End If

        Me.Grid.Columns("Marca").Visible = MostrarMarca

        Me.Grid.Columns("Factor").Visible = MostrarValoracion
        Me.Grid.Columns("Factor").EditType = Janus.Windows.GridEX.EditType.NoEdit

        Me.Grid.Columns("Texto1").Visible = MostrarTexto1
        Me.Grid.Columns("VerTexto1").Visible = MostrarTexto1

        Me.Grid.Columns("Texto2").Visible = MostrarTexto2
        Me.Grid.Columns("VerTexto2").Visible = MostrarTexto2

        Me.Grid.Columns("DescValor").EditType = Janus.Windows.GridEX.EditType.NoEdit

        ' DescValor is narrowed from 600 to 400 when the second grouping level is shown.
        If MostrarAgrupacion2 Then
            Me.Grid.Columns("DescValor").Width = 400
        Else
            Me.Grid.Columns("DescValor").Width = 600
        End If

        Me.Grid.Columns("Texto1").Width = 150
        Me.Grid.Columns("Texto2").Width = 150

        Me.pnlSugerenciasOperario.Visible = MostrarSugerencias

        ' Groups are set before binding so the data is laid out grouped from the start.
        Me.AgrupacionGrid(MostrarAgrupacion1, MostrarAgrupacion2, MostrarAgrupacion3)

        Me.Grid.DataSource = dtEvaluaciones

    End Sub

    ''' <summary>
    ''' Columns must be built before rows, since CargarResultadoEvaluacion writes into the "_T" and
    ''' "_O" columns named after mdtOficios.
    ''' </summary>
    Private Sub ResultadoEvaluacion()

        Me.LoadGridResultadoEvaluacion()

        Me.CargarResultadoEvaluacion()

    End Sub

    Private Sub LoadGridResultadoEvaluacion()
        Me.ADDGridColumns()
        Me.ADDGridColumnsSets()
    End Sub

    ''' <summary>
    ''' Drops the grid columns and starts a new mdtResultadoEvaluacion; each table column gets a
    ''' grid column with the same key, so binding maps them by name.
    ''' </summary>
    Private Sub ADDGridColumns()

        If Me.GridResultados.Columns.Count > 0 Then
            Me.GridResultados.Columns.Clear()
        End If

        Me.mdtResultadoEvaluacion = New DataTable
        Me.mdtResultadoEvaluacion.Columns.Add("IDFactor", GetType(String))
        Me.GridResultados.Columns.Add("IDFactor", Janus.Windows.GridEX.ColumnType.Text)
        Me.GridResultados.Columns("IDFactor").Visible = False
        Me.GridResultados.Columns("IDFactor").EditType = Janus.Windows.GridEX.EditType.NoEdit

        Me.mdtResultadoEvaluacion.Columns.Add("Agrupacion", GetType(String))
        Me.GridResultados.Columns.Add("Agrupacion", Janus.Windows.GridEX.ColumnType.Text)
        Me.GridResultados.Columns("Agrupacion").Visible = False

        Me.mdtResultadoEvaluacion.Columns.Add("DescFactor", GetType(String))
        Me.GridResultados.Columns.Add("DescFactor", Janus.Windows.GridEX.ColumnType.Text)
        Me.GridResultados.Columns("DescFactor").EditType = Janus.Windows.GridEX.EditType.NoEdit
        Me.GridResultados.Columns("DescFactor").Caption = "FACTORES"
        Me.GridResultados.Columns("DescFactor").CellStyle.BackColor = System.Drawing.Color.Gold
        Me.GridResultados.Columns("DescFactor").Width = 250

        ' Keeps the leading column fixed while the job columns scroll horizontally.
        Me.GridResultados.FrozenColumns = 1

    End Sub

    ''' <summary>
    ''' Rebuilds every column set. The first set, captioned OFICIOS, holds DescFactor. Then each job
    ''' from GetOficios gets three columns, e.g. IDOficio "A1" adds "A1_T" (theoretical), "A1_O"
    ''' (evaluated) and "A1_I" (indicator image).
    ''' </summary>
    Private Sub ADDGridColumnsSets()
        Dim colset As Janus.Windows.GridEX.GridEXColumnSet
        Dim dr As DataRow
        Dim Col1, Col2, Col3 As String

        Me.GridResultados.RootTable.ColumnSets.Clear()

        colset = Me.GridResultados.RootTable.ColumnSets.Add()
        colset.ColumnCount = 1
        colset.Caption = "OFICIOS"
        colset.HeaderAlignment = Janus.Windows.GridEX.TextAlignment.Center
        colset.Add(Me.GridResultados.Columns("DescFactor"), 0, 0)
        Me.GridResultados.Columns("DescFactor").Width = 250

        ' The job list is stored for CargarResultadoEvaluacion, which must iterate the same jobs
        ' that received columns here.
        Me.mdtOficios = Me.GetOficios

        ' With no jobs, the grid shows only the factor column.
        If Not Me.mdtOficios Is Nothing AndAlso Me.mdtOficios.Rows.Count > 0 Then
            For Each dr In Me.mdtOficios.Rows

                Col1 = dr("IDOficio") & "_T"
                Me.GridResultados.Columns.Add(Col1, Janus.Windows.GridEX.ColumnType.Text)
                Me.mdtResultadoEvaluacion.Columns.Add(Col1, GetType(Double))
                Me.GridResultados.Columns(Col1).EditType = Janus.Windows.GridEX.EditType.NoEdit
                Me.GridResultados.Columns(Col1).HeaderAlignment = Janus.Windows.GridEX.TextAlignment.Center
                Me.GridResultados.Columns(Col1).TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
                Me.GridResultados.Columns(Col1).Caption = "Teórico"
                Me.GridResultados.Columns(Col1).CellToolTipText = dr("DescOficio") & String.Empty

                Col2 = dr("IDOficio") & "_O"
                Me.GridResultados.Columns.Add(Col2, Janus.Windows.GridEX.ColumnType.Text)
                Me.mdtResultadoEvaluacion.Columns.Add(Col2, GetType(Double))
                Me.GridResultados.Columns(Col2).EditType = Janus.Windows.GridEX.EditType.NoEdit
                Me.GridResultados.Columns(Col2).HeaderAlignment = Janus.Windows.GridEX.TextAlignment.Center
                Me.GridResultados.Columns(Col2).TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
                Me.GridResultados.Columns(Col2).Caption = "Evaluado"
                ' The grid must define a format style named TotalObtenidoFormatStyle, or this
                ' lookup fails.
                Me.GridResultados.Columns(Col2).CellStyle.BackColor = Me.GridResultados.FormatStyles("TotalObtenidoFormatStyle").BackColor
                Me.GridResultados.Columns(Col2).CellToolTipText = dr("DescOficio") & String.Empty

                Col3 = dr("IDOficio") & "_I"
                Me.GridResultados.Columns.Add(Col3, Janus.Windows.GridEX.ColumnType.Image)
                Me.GridResultados.Columns(Col3).CellStyle.BackColor = Me.GridResultados.FormatStyles("TotalObtenidoFormatStyle").BackColor
                Me.GridResultados.Columns(Col3).Caption = ""

                ' The set's key is the job's Abreviatura; CargarResultadoEvaluacion finds the set
                ' by that key to change its header icon.
                Me.ADDGridColumnsSets(dr("Abreviatura") & String.Empty, dr("DescOficio") & String.Empty, Col1, Col2, Col3)

                'Para poner el con el AllowSize = False hay que poner antes el width de la columna y en el siguiente orden
                Me.ConfigGridColumns(Col1, Col2, Col3)

            Next
        End If
    End Sub

    ''' <summary>
    ''' Adds one three-column set in a single row, with theoretical, evaluated and indicator columns
    ''' at positions 0, 1 and 2, using the abbreviation as both caption and key, and the description
    ''' as the tooltip.
    ''' </summary>
    Private Sub ADDGridColumnsSets(ByVal Caption As String, ByVal HeaderToolTip As String, ByVal Col1 As String, ByVal Col2 As String, ByVal Col3 As String)
        Dim colset As Janus.Windows.GridEX.GridEXColumnSet

        colset = Me.GridResultados.RootTable.ColumnSets.Add()
        colset.ColumnCount = 3
        colset.Caption = Caption
        colset.Key = Caption
        colset.HeaderAlignment = Janus.Windows.GridEX.TextAlignment.Center
        colset.HeaderStyle.ImageHorizontalAlignment = Janus.Windows.GridEX.ImageHorizontalAlignment.Far
        colset.Add(Me.GridResultados.Columns(Col1), 0, 0)
        colset.Add(Me.GridResultados.Columns(Col2), 0, 1)
        colset.Add(Me.GridResultados.Columns(Col3), 0, 2)
        colset.HeaderToolTip = HeaderToolTip

    End Sub

    ''' <summary>
    ''' Returns the jobs marked EvalDesempeño that belong to the current company or have no company.
    ''' With optSelectOficio, only the chosen job, or none when nothing is chosen. With
    ''' optOficioOperario, only the record's job, or none when it is empty. With optAllOficios,
    ''' there is no extra job restriction.
    ''' </summary>
    Private Function GetOficios() As DataTable
        Dim fil, fil1 As Cyrinex.Expertis.Engine.Filter
        fil = New Filter
        fil.Add(New BooleanFilterItem("EvalDesempeño", True))
        'Tanto cuando el oficio coincida con el de la empresa como cuando no tenga empresa
        fil1 = New Filter(FilterUnionOperator.Or)
        fil1.Add("IdEmpresa", FilterOperator.Equal, CurrentRow("IdEmpresa"))
        fil1.Add(New IsNullFilterItem("IdEmpresa", True))
        fil.Add(fil1)

        If Me.optSelectOficio.Checked Then
            If Length(Me.AdvIDOficioAEvaluar.Text) > 0 Then
                fil.Add(New StringFilterItem("IDOficio", Me.AdvIDOficioAEvaluar.Text))
            Else
                fil.Add(New NoRowsFilterItem)
            End If
        ElseIf Me.optOficioOperario.Checked Then
            If Length(Me.CurrentRow("IDOficio")) > 0 Then
                fil.Add(New StringFilterItem("IDOficio", Me.CurrentRow("IDOficio")))
            Else
                fil.Add(New NoRowsFilterItem)
            End If
        End If

        Return New Business.General.Oficio().Filter(fil)
    End Function

    ''' <summary>
    ''' Sizes the three job columns; the indicator column is fixed at 21 and cannot be resized by
    ''' the user.
    ''' </summary>
    Private Sub ConfigGridColumns(ByVal Col1 As String, ByVal Col2 As String, ByVal Col3 As String)

        Me.GridResultados.Columns(Col1).Width = 60
        Me.GridResultados.Columns(Col2).Width = 60
        Me.GridResultados.Columns(Col3).Width = 21
        Me.GridResultados.Columns(Col3).AllowSize = False

    End Sub

    ''' <summary>
    ''' Builds one row per factor of the company. Each job's "_T" cell takes Valor from the first
    ''' matching company value. Each "_O" cell takes Factor from the first marked evaluation line
    ''' for that factor. The evaluated filter does not include the job, so all "_O" cells of a row
    ''' hold the same value.
    ''' </summary>
    Private Sub CargarResultadoEvaluacion()
        Dim dt As DataTable
        Dim dvValores, dvEvaluaciones As DataView
        Dim filTotales As Cyrinex.Expertis.Engine.Filter
        Dim drNew, dr, drOficio As DataRow
        Dim strColTeorica, strColEvaluada As String
        Dim fil1, fil2 As Cyrinex.Expertis.Engine.Filter

        ' Normally ResultadoEvaluacion has already built the layout; this covers a direct call
        ' with no table yet.
        If Me.mdtResultadoEvaluacion Is Nothing Then
            Me.LoadGridResultadoEvaluacion()
        End If

        Me.mdtResultadoEvaluacion.Rows.Clear()

        'EN ESTA FUNCION SE CARGAN LOS OFICIOS REFERENTEZ AL OFICIO DE LA EMPRESA DEL OPERARIO.
        filTotales = New Filter
        filTotales.Add(New StringFilterItem("IDEmpresa", Me.CurrentRow("IDEmpresa")))

        'SOlo se muestran las cabeceras de los Factores de la Empresa.
        dt = New BE.DataEngine().Filter("vMntoEvalOficioEmpresaFactores", filTotales)

        ' Copies are filtered here, so the shared tables and the DefaultView used by Grid keep
        ' their own filters.
        dvValores = New DataView(Me.ndValores.Data.Copy)
        dvValores.RowFilter = filTotales.Compose(New AdoFilterComposer)

        dvEvaluaciones = New DataView(Me.ndEvaluaciones.Data.Copy)

        For Each dr In dt.Rows

            drNew = Me.mdtResultadoEvaluacion.NewRow
            drNew("IDFactor") = dr("IDFactor")
            drNew("DescFactor") = dr("DescFactor")
            drNew("Agrupacion") = dr("Agrupacion")

            ' If the company has no values at all, the job cells stay null and no header icon
            ' changes.
            If dvValores.Count > 0 Then
                For Each drOficio In Me.mdtOficios.Rows

                    fil2 = New Filter
                    fil2.Add(filTotales)
                    fil2.Add(New StringFilterItem("IDFactor", dr("IDFactor")))
                    fil2.Add(New StringFilterItem("IDOficio", drOficio("IDOficio")))
                    dvValores.RowFilter = fil2.Compose(New AdoFilterComposer)

                    strColTeorica = drOficio("IDOficio") & "_T"
                    If dvValores.Count > 0 Then
                        drNew(strColTeorica) = dvValores.Item(0).Row("Valor")
                    Else
                        drNew(strColTeorica) = DBNull.Value
                    End If

                    strColEvaluada = drOficio("IDOficio") & "_O"
                    fil1 = New Filter
                    ' Only lines of the current evaluation, for this factor, that are marked count
                    ' as the evaluated value.
                    fil1.Add(New NumberFilterItem("IDEvaluacion", Me.CurrentRow("IDEvaluacion")))
                    fil1.Add(New StringFilterItem("IDFactor", dr("IDFactor")))
                    fil1.Add(New BooleanFilterItem("Marca", True))
                    dvEvaluaciones.RowFilter = fil1.Compose(New AdoFilterComposer)
                    If dvEvaluaciones.Count > 0 Then
                        drNew(strColEvaluada) = dvEvaluaciones.Item(0).Row("Factor")
                    Else
                        drNew(strColEvaluada) = DBNull.Value
                    End If


                    ' A header turns Mala as soon as one factor has evaluated below theoretical,
                    ' and stays Mala for the rest of the load. For example, theoretical 3 and
                    ' evaluated 2 give Mala, while 3 and 3 keep Buena. Rows with either value null
                    ' are skipped.
                    If Length(drNew(strColTeorica)) > 0 AndAlso Length(drNew(strColEvaluada)) > 0 Then
                        If Me.GridResultados.RootTable.ColumnSets.Item(drOficio("Abreviatura") & String.Empty).HeaderImageIndex <> IconoValoracion.Mala Then

                            Me.GridResultados.RootTable.ColumnSets.Item(drOficio("Abreviatura") & String.Empty).HeaderImageIndex = IconoValoracion.Buena

                            'Compruebo si está caido el factor

                            If drNew(strColEvaluada) < drNew(strColTeorica) Then
                                Me.GridResultados.RootTable.ColumnSets.Item(drOficio("Abreviatura") & String.Empty).HeaderImageIndex = IconoValoracion.Mala
                            End If
                        End If
                    End If
                Next
            End If


            ' The company-only filter is restored so the check on dvValores.Count for the next
            ' factor sees all company values, not the last job's filtered view.
            dvValores.RowFilter = filTotales.Compose(New AdoFilterComposer)

            Me.mdtResultadoEvaluacion.Rows.Add(drNew)

        Next
        ' Rows are grouped by the factor's Agrupacion before binding.
        Me.AgrupacionGridResultados()

        Me.GridResultados.DataSource = Me.mdtResultadoEvaluacion
        Me.GridResultados.Refetch()

    End Sub

    ''' <summary>
    ''' Groups the result rows by one level, Agrupacion; the empty prefix makes group headers show
    ''' only the value.
    ''' </summary>
    Private Sub AgrupacionGridResultados()
        Dim grpExp As Janus.Windows.GridEX.GridEXGroup

        Me.GridResultados.RootTable.Groups.Clear()
        grpExp = New Janus.Windows.GridEX.GridEXGroup
        grpExp.Column = Me.GridResultados.Columns("Agrupacion")
        grpExp.GroupPrefix = ""
        Me.GridResultados.RootTable.Groups.Add(grpExp)
    End Sub

    ''' <summary>
    ''' Handles only optOficioOperario and optAllOficios. It clears the chosen job, enables the
    ''' lookup only when optSelectOficio is checked, and recomputes the results whenever a record is
    ''' loaded and optSelectOficio is not checked, whichever tab is showing.
    ''' </summary>
    Private Sub optOficioOperario_optAllOficios_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optOficioOperario.CheckedChanged _
                                                                    , optAllOficios.CheckedChanged
        If Not Me.RecordsState = RecordsState.Empty Then
            Me.AdvIDOficioAEvaluar.Enabled = Me.optSelectOficio.Checked
            Me.AdvIDOficioAEvaluar.Value = String.Empty

            If Not optSelectOficio.Checked Then
                ResultadoEvaluacion()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Choosing a specific job only enables the lookup; results are recomputed once a job is
    ''' picked, in AdvIDOficioAEvaluar_SelectionChanged.
    ''' </summary>
    Private Sub optSelectOficio_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optSelectOficio.CheckedChanged

        Me.AdvIDOficioAEvaluar.Enabled = Me.optSelectOficio.Checked

    End Sub

    ''' <summary>
    ''' Same company-or-no-company restriction as the other job lookup, matching what GetOficios
    ''' accepts.
    ''' </summary>
    Private Sub AdvIDOficioAEvaluar_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDOficioAEvaluar.SetPredefinedFilter
        Dim fil As Cyrinex.Expertis.Engine.Filter
        fil = New Filter(FilterUnionOperator.Or)
        fil.Add("IdEmpresa", FilterOperator.Equal, CurrentRow("IdEmpresa"))
        fil.Add(New IsNullFilterItem("IdEmpresa", True))
        e.Filter.Add(fil)
    End Sub

    Private Sub AdvIDOficioAEvaluar_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvIDOficioAEvaluar.SelectionChanged

        Me.ResultadoEvaluacion()

    End Sub

    ''' <summary>
    ''' For each data row, finds every "_T" column in the bound table and sets the matching "_I"
    ''' image. Evaluated greater than or equal to theoretical gives Buena, lower gives Mala. For
    ''' example, A1_T = 3 with A1_O = 4 gives Buena. Each "_T" needs "_O" and "_I" grid columns,
    ''' which ADDGridColumnsSets always adds together.
    ''' </summary>
    Private Sub GridResultados_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridResultados.FormattingRow
        Dim dt As DataTable
        Dim dc As DataColumn
        Dim colT, colBase As String

        If e.Row.RowType = RowType.Record Then

            dt = CType(Me.GridResultados.DataSource, DataTable)
            For Each dc In dt.Columns
                colT = dc.ColumnName

                ' Under Option Compare Text this suffix test is case-insensitive.
                If Microsoft.VisualBasic.Right(colT, 2) = "_T" Then

                    colBase = Microsoft.VisualBasic.Left(colT, Len(colT) - 2)

                    ' When either value is null, the indicator cell is left without an image.
                    If Length(e.Row.Cells(colBase & "_T").Value) > 0 AndAlso Length(e.Row.Cells(colBase & "_O").Value) > 0 Then
                        'Comporamiento de la columna indicador
                        If e.Row.Cells(colBase & "_O").Value >= e.Row.Cells(colBase & "_T").Value Then
                            e.Row.Cells(colBase & "_I").ImageIndex = IconoValoracion.Buena
                        ElseIf e.Row.Cells(colBase & "_O").Value < e.Row.Cells(colBase & "_T").Value Then
                            e.Row.Cells(colBase & "_I").ImageIndex = IconoValoracion.Mala
                        End If
                    End If
                End If
            Next
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Shows the objective's description in the text dialog; the returned text is discarded, so
    ''' nothing is written back.
    ''' </summary>
    Private Sub GridObjetivos_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridObjetivos.ColumnButtonClick
        With Me.GridObjetivos
            Select Case e.Column.Key
                Case "DescObjetivo"
                    General.AbrirObservaciones(.Value(e.Column.Key) & String.Empty, e.Column.Caption)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' A click on the iconoTexto column opens the Texto of the clicked row in the dialog and stores
    ''' the result only if it changed.
    ''' </summary>
    Private Sub GridObjetivos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridObjetivos.Click
        Dim strTexto2, str As String
        Dim hta As GridArea
        Dim column As Janus.Windows.GridEX.GridEXColumn

        With Me.GridObjetivos
            hta = .HitTest()
            ' Only clicks on a cell or row area are handled; headers and empty space are ignored.
            If hta = GridArea.Cell Or hta = GridArea.Row Then
                column = .ColumnFromPoint()
                If Not IsNothing(column) Then
                    strTexto2 = column.Key

                    Select Case strTexto2
                        Case "iconoTexto"
                            str = General.AbrirObservaciones(.Value("Texto") & String.Empty, column.Caption, False)
                            If .Value("Texto") & String.Empty <> str Then .SetValue("Texto", str)
                    End Select
                End If
            End If
        End With
    End Sub

#Region "GridFactores"

    ''' <summary>
    ''' Nests Grid groups in the order Agrupacion1, Agrupacion2, Agrupacion3, skipping disabled
    ''' levels; with all three False the lines are shown flat.
    ''' </summary>
    Private Sub AgrupacionGrid(ByVal blnAgrupacion1 As Boolean, ByVal blnAgrupacion2 As Boolean, ByVal blnAgrupacion3 As Boolean)
        Dim grpAgrup1, grpAgrup2, grpAgrup3 As Janus.Windows.GridEX.GridEXGroup

        Me.Grid.RootTable.Groups.Clear()

        If blnAgrupacion1 Then
            grpAgrup1 = New Janus.Windows.GridEX.GridEXGroup
            grpAgrup1.Column = Me.Grid.Columns("Agrupacion1")
            grpAgrup1.GroupPrefix = ""
            Me.Grid.RootTable.Groups.Add(grpAgrup1)
        End If

        If blnAgrupacion2 Then
            grpAgrup2 = New Janus.Windows.GridEX.GridEXGroup
            grpAgrup2.Column = Me.Grid.Columns("Agrupacion2")
            grpAgrup2.GroupPrefix = ""
            Me.Grid.RootTable.Groups.Add(grpAgrup2)
        End If

        If blnAgrupacion3 Then
            grpAgrup3 = New Janus.Windows.GridEX.GridEXGroup
            grpAgrup3.Column = Me.Grid.Columns("Agrupacion3")
            grpAgrup3.GroupPrefix = ""
            Me.Grid.RootTable.Groups.Add(grpAgrup3)
        End If
    End Sub

    ''' <summary>
    ''' Icon clicks open the matching text for editing. VerTexto1 edits Texto1 under the line's
    ''' DescValor as title, and VerTexto2 edits Texto2 under the translated tooltip. A value is
    ''' written only when it changed.
    ''' </summary>
    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click
        Dim str, strTexto1, strTexto2 As String
        Dim hta As GridArea
        Dim column As Janus.Windows.GridEX.GridEXColumn

        With Me.Grid
            hta = .HitTest()
            If hta = GridArea.Cell Or hta = GridArea.Row Then
                column = .ColumnFromPoint()
                If Not IsNothing(column) Then
                    strTexto2 = column.Key

                    Select Case strTexto2
                        Case "VerTexto1"
                            str = General.AbrirObservaciones(.Value("Texto1") & String.Empty, .Value("DescValor") & String.Empty, False)
                            If .Value("Texto1") & String.Empty <> str Then .SetValue("Texto1", str)

                        Case "VerTexto2"

                            strTexto1 = General.AbrirObservaciones(.Value("Texto2") & String.Empty, .Columns("VerTexto2").CellToolTipText, False)
                            If .Value("Texto2") & String.Empty <> strTexto1 Then .SetValue("Texto2", strTexto1)

                    End Select
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' When Marca is being set to True, first unmarks every marked row sharing the current row's
    ''' Agrupacion3, so each Agrupacion3 value keeps at most one marked line. Select runs on the
    ''' whole table, ignoring the tab's view filter. Clearing a mark changes nothing else.
    ''' </summary>
    Private Sub Grid_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles Grid.UpdatingCell
        Dim dt As DataTable
        Dim fil As Cyrinex.Expertis.Engine.Filter
        Dim sel() As DataRow
        Dim i As Integer
        Dim dr As DataRow

        With Me.Grid
            If e.Column.Key = "Marca" Then
                If CBool(e.Value) Then
                    dt = CType(Me.Grid.DataSource, DataTable)
                    fil = New Filter
                    fil.Add(New StringFilterItem("Agrupacion3", .Value("Agrupacion3")))
                    fil.Add(New BooleanFilterItem("Marca", True))
                    ' The current row is included only if it was already marked; its new value is
                    ' applied after this handler returns.
                    sel = dt.Select(fil.Compose(New AdoFilterComposer))
                    For i = 0 To sel.Length - 1
                        dr = sel(i)
                        dr("Marca") = False
                    Next

                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Marked lines are painted with the grid's FormatStyleMarca style; other rows keep the
    ''' default.
    ''' </summary>
    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        If CBool(Nz(e.Row.Cells("Marca").Value)) Then
            e.Row.RowStyle = Me.Grid.FormatStyles("FormatStyleMarca")
        End If
    End Sub

    ''' <summary>
    ''' The ellipsis on DescValor shows the full text with an empty title; the dialog result is not
    ''' stored.
    ''' </summary>
    Private Sub Grid_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.ColumnButtonClick
        With Me.Grid
            Select Case e.Column.Key
                Case "DescValor"
                    General.AbrirObservaciones(.Value(e.Column.Key) & String.Empty, "")
            End Select

        End With
    End Sub
#End Region

#Region "Gráficos"

    ''' <summary>
    ''' Only the "Graphic" command is handled; other command keys are ignored.
    ''' </summary>
    Private Sub UICommandManager1_CommandClick(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles UiCommandManager1.CommandClick
        Dim strCommand As String

        strCommand = e.Command.Key
        Select Case strCommand
            Case "Graphic"
                LoadGraphic()
        End Select
    End Sub

    Private Sub LoadGraphic()
        Dim ht As Hashtable

        If Me.RecordsState = RecordsState.Current Then

            ht = New Hashtable
            ht("IDEvaluacion") = Me.CurrentRow("IDEvaluacion")
            ht("IDOperario") = Me.CurrentRow("IDOperario")
            ht("Fecha") = Me.CurrentRow("Fecha")
            ht("OficioOperario") = Me.ulbDescOficio.Text

            If Me.optSelectOficio.Checked Then
                ht("IDOficio") = Me.AdvIDOficioAEvaluar.Value
            End If

            If Me.optAllOficios.Checked OrElse (Me.optSelectOficio.Checked AndAlso Length(Me.AdvIDOficioAEvaluar.Value) > 0) Then
                ht("TodosOficios") = True
                ht("IDEmpresa") = Me.CurrentRow("IDEmpresa")
            End If


            ExpertisApp.OpenForm("CIEVALGRAF", , ht)
        End If


    End Sub

#End Region

End Class
