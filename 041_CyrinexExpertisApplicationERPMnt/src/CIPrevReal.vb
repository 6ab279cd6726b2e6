' Drives a form that compares planned and actual costs of work orders, across five tabs that each
' pair a panel with a grid (orders, materials, labour, contractors, expenses). The selected tab
' key decides which panels show, which grid is the primary query object, which extra filters are
' added and which columns are summed. The base form's events run the flow: QueryExecuting builds
' the filter, QueryExecuted recomputes the two totals, and FilterClearing resets the filter
' controls. Text comparison is case-insensitive, so tab-key tests such as Case "Mod" also match
' the key "MOD".
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Mnto
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Compra
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.GlobalActions
Imports Cyrinex.Expertis.Business.General

Public Class CIPrevReal
    Inherits CIMntoBase

#Region "Constructor"

    Sub New()
        MyBase.New()

        'Llamada necesaria para Windows Forms Designer.
        InitializeComponent()
    End Sub

#End Region

#Region "Métodos privados del formulario"

    ''' <summary>
    ''' Shows panels according to the selected tab key. On "MOD" both PanelMOD and PanelContratas
    ''' are visible. On "Contratas" PanelContratas stays hidden and PanelMOD is shown. Called on
    ''' Load, Activated and tab click so the panels stay in step with the tab.
    ''' </summary>
    Private Sub ActivateControls()
        With TabOT

            Me.PanelOT.Visible = (.SelectedTab.Key = "OrdenesOT")
            Me.PanelMateriales.Visible = (.SelectedTab.Key = "Materiales")
            Me.PanelMOD.Visible = (.SelectedTab.Key = "MOD")
            Me.PanelContratas.Visible = (.SelectedTab.Key = "MOD")
            If (.SelectedTab.Key = "Contratas") Then
                Me.PanelMOD.Visible = True
            End If

            Me.PanelGastos.Visible = (.SelectedTab.Key = "Gastos")
        End With
    End Sub

    ''' <summary>
    ''' Fills the planned and actual time-unit columns of the labour and contractor grids from the
    ''' same enum list. This runs once on Load.
    ''' </summary>
    Private Sub LoadEnums()
        EnumData.PopulateValueList("enumortiempo", GridMod.Columns("UDTiempoPrev"))
        EnumData.PopulateValueList("enumortiempo", GridMod.Columns("UDTiempoReal"))
        EnumData.PopulateValueList("enumortiempo", GridContratas.Columns("UDTiempoPrev"))
        EnumData.PopulateValueList("enumortiempo", GridContratas.Columns("UDTiempoReal"))
    End Sub

    ''' <summary>
    ''' Adds the same open-order action to all five grids. The handler finds its grid through
    ''' GridActivo when it runs, so it reads the row from whichever tab is selected at that moment.
    ''' </summary>
    Private Sub LoadGridActions()
        Me.GridOrdenes.Actions.Add("Abrir Orden Trabajo", AddressOf AccionGridAbrirOT, ExpertisApp.GetIcon("xOrdenesFabricacion.ico"))
        Me.GridMod.Actions.Add("Abrir Orden Trabajo", AddressOf AccionGridAbrirOT, ExpertisApp.GetIcon("xOrdenesFabricacion.ico"))
        Me.GridMateriales.Actions.Add("Abrir Orden Trabajo", AddressOf AccionGridAbrirOT, ExpertisApp.GetIcon("xOrdenesFabricacion.ico"))
        Me.GridContratas.Actions.Add("Abrir Orden Trabajo", AddressOf AccionGridAbrirOT, ExpertisApp.GetIcon("xOrdenesFabricacion.ico"))
        Me.GridGastos.Actions.Add("Abrir Orden Trabajo", AddressOf AccionGridAbrirOT, ExpertisApp.GetIcon("xOrdenesFabricacion.ico"))
    End Sub

    ''' <summary>
    ''' Passes the current row's IDOT through Nz with a Nothing fallback. An empty cell therefore
    ''' reaches AccionAbrirOT as Nothing.
    ''' </summary>
    Private Sub AccionGridAbrirOT()
        General.AccionAbrirOT(Cyrinex.Expertis.Engine.Global.Nz(GridActivo.Value("IDOT"), Nothing))
    End Sub

    ''' <summary>
    ''' Maps the selected tab key to its grid. A key outside the five listed cases yields Nothing.
    ''' </summary>
    Private Function GridActivo() As Cyrinex.Expertis.Engine.UI.Grid
        Select Case TabOT.SelectedTab.Key
            Case "OrdenesOT" : Return Me.GridOrdenes
            Case "Materiales" : Return Me.GridMateriales
            Case "MOD" : Return Me.GridMod
            Case "Contratas" : Return Me.GridContratas
            Case "Gastos" : Return Me.GridGastos
        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' The order range controls clear both Text and Value because FiltrarDatos reads their Value.
    ''' The other controls are read through Text, so only Text is cleared.
    ''' </summary>
    Private Sub LimpiarFiltros()
        Me.AdvOTDesde.Text = Nothing
        Me.AdvOTDesde.Value = Nothing
        Me.AdvOTHasta.Text = Nothing
        Me.AdvOTHasta.Value = Nothing
        Me.AdvPreventivo.Text = Nothing
        Me.AdvActivo.Text = Nothing
        Me.AdvClaseActivo.Text = Nothing
        Me.AdvCentroCoste.Text = Nothing
        Me.AdvZona.Text = Nothing
        Me.AdvMateriales.Text = Nothing
        Me.AdvCategoria.Text = Nothing
        Me.AdvHora.Text = Nothing
        Me.AdvOficio.Text = Nothing
        Me.AdvGastos.Text = Nothing

    End Sub

    ''' <summary>
    ''' Runs before every query. If no tab has been clicked yet, CIPrimaryObject is set to the
    ''' orders grid here. Then six filters common to all tabs are added, followed by the filters for
    ''' the selected tab.
    ''' </summary>
    Private Sub FiltrarDatos(ByRef e As QueryExecutingEventArgs)
        If Me.CIPrimaryObject Is Nothing Then Me.CIPrimaryObject = Me.GridOrdenes
        ' The order range uses the controls' Value with greater-or-equal and less-or-equal, so
        ' both ends are inclusive. Every other filter matches control Text with Like.
        e.Filter.Add("IDOT", FilterOperator.GreaterOrEqual, Me.AdvOTDesde.Value, FilterType.String)
        e.Filter.Add("IDOT", FilterOperator.LessOrEqual, Me.AdvOTHasta.Value, FilterType.String)
        e.Filter.Add("IDActivo", FilterOperator.Like, Me.AdvActivo.Text, FilterType.String)
        e.Filter.Add("IDPreventivo", FilterOperator.Like, Me.AdvPreventivo.Text, FilterType.String)
        e.Filter.Add("IDClaseActivo", FilterOperator.Like, Me.AdvClaseActivo.Text, FilterType.String)
        e.Filter.Add("IDCentroCoste", FilterOperator.Like, Me.AdvCentroCoste.Text, FilterType.String)

        Select Case TabOT.SelectedTab.Key
            Case "OrdenesOT"
                e.Filter.Add("IDZona", FilterOperator.Like, Me.AdvZona.Text, FilterType.String)
            Case "Materiales"
                e.Filter.Add("IDArticulo", FilterOperator.Like, Me.AdvMateriales.Text, FilterType.String)
            ' Because of Option Compare Text this case also matches the "MOD" tab key. The
            ' "Contratas" case below adds the same category and hour filters but no trade filter.
            Case "Mod"
                e.Filter.Add("IDCategoria", FilterOperator.Like, Me.AdvCategoria.Text, FilterType.String)
                e.Filter.Add("IDHora", FilterOperator.Like, Me.AdvHora.Text, FilterType.String)
                e.Filter.Add("IDOficio", FilterOperator.Like, Me.AdvOficio.Text, FilterType.String)
            Case "Contratas"
                e.Filter.Add("IDCategoria", FilterOperator.Like, Me.AdvCategoria.Text, FilterType.String)
                e.Filter.Add("IDHora", FilterOperator.Like, Me.AdvHora.Text, FilterType.String)
            Case "Gastos"
                e.Filter.Add("IDGasto", FilterOperator.Like, Me.AdvGastos.Text, FilterType.String)
        End Select

    End Sub

    ''' <summary>
    ''' Resets both totals to zero, then adds the column sums of the active grid for the selected
    ''' tab. With an unknown key no case runs, so both totals stay at zero and the grid is never
    ''' used.
    ''' </summary>
    Private Sub CalcularTotales()

        Dim grid As Cyrinex.Expertis.Engine.UI.Grid = Me.GridActivo

        Me.txtTotalPrev.Value = 0
        Me.txtTotalReal.Value = 0

        Select Case TabOT.SelectedTab.Key
            ' The orders tab adds six planned and six actual sums: materials, labour, contractors,
            ' expenses, and the labour and contractor stoppage costs. For example, planned sums of
            ' 100, 50, 0, 20, 5 and 0 give a planned total of 175.
            Case "OrdenesOT"
                Me.txtTotalPrev.Value += grid.GetTotal(grid.Columns("ImportePrevMaterialesA"), Janus.Windows.GridEX.AggregateFunction.Sum)
                Me.txtTotalPrev.Value += grid.GetTotal(grid.Columns("ImportePrevModA"), Janus.Windows.GridEX.AggregateFunction.Sum)
                Me.txtTotalPrev.Value += grid.GetTotal(grid.Columns("ImportePrevContrataA"), Janus.Windows.GridEX.AggregateFunction.Sum)
                Me.txtTotalPrev.Value += grid.GetTotal(grid.Columns("ImportePrevGastosA"), Janus.Windows.GridEX.AggregateFunction.Sum)
                Me.txtTotalPrev.Value += grid.GetTotal(grid.Columns("CosteParadaPrevModA"), Janus.Windows.GridEX.AggregateFunction.Sum)
                Me.txtTotalPrev.Value += grid.GetTotal(grid.Columns("CosteParadaPrevContrataA"), Janus.Windows.GridEX.AggregateFunction.Sum)
                Me.txtTotalReal.Value += grid.GetTotal(grid.Columns("ImporteRealMaterialesA"), Janus.Windows.GridEX.AggregateFunction.Sum)
                Me.txtTotalReal.Value += grid.GetTotal(grid.Columns("ImporteRealModA"), Janus.Windows.GridEX.AggregateFunction.Sum)
                Me.txtTotalReal.Value += grid.GetTotal(grid.Columns("ImporteRealContrataA"), Janus.Windows.GridEX.AggregateFunction.Sum)
                Me.txtTotalReal.Value += grid.GetTotal(grid.Columns("ImporteRealGastosA"), Janus.Windows.GridEX.AggregateFunction.Sum)
                Me.txtTotalReal.Value += grid.GetTotal(grid.Columns("CosteParadaRealModA"), Janus.Windows.GridEX.AggregateFunction.Sum)
                Me.txtTotalReal.Value += grid.GetTotal(grid.Columns("CosteParadaRealContrataA"), Janus.Windows.GridEX.AggregateFunction.Sum)

            Case "Materiales"
                Me.txtTotalPrev.Value += grid.GetTotal(grid.Columns("ImportePrevA"), Janus.Windows.GridEX.AggregateFunction.Sum)
                Me.txtTotalReal.Value += grid.GetTotal(grid.Columns("ImporteRealA"), Janus.Windows.GridEX.AggregateFunction.Sum)
            ' The labour and contractor tabs add the stoppage cost to the amount. Here the
            ' stoppage columns are named without the A suffix used by the amount columns.
            Case "MOD"
                Me.txtTotalPrev.Value += grid.GetTotal(grid.Columns("ImportePrevA"), Janus.Windows.GridEX.AggregateFunction.Sum)
                Me.txtTotalPrev.Value += grid.GetTotal(grid.Columns("CosteParadaPrev"), Janus.Windows.GridEX.AggregateFunction.Sum)
                Me.txtTotalReal.Value += grid.GetTotal(grid.Columns("ImporteRealA"), Janus.Windows.GridEX.AggregateFunction.Sum)
                Me.txtTotalReal.Value += grid.GetTotal(grid.Columns("CosteParadaReal"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Case "Contratas"
                Me.txtTotalPrev.Value += grid.GetTotal(grid.Columns("ImportePrevA"), Janus.Windows.GridEX.AggregateFunction.Sum)
                Me.txtTotalPrev.Value += grid.GetTotal(grid.Columns("CosteParadaPrev"), Janus.Windows.GridEX.AggregateFunction.Sum)
                Me.txtTotalReal.Value += grid.GetTotal(grid.Columns("ImporteRealA"), Janus.Windows.GridEX.AggregateFunction.Sum)
                Me.txtTotalReal.Value += grid.GetTotal(grid.Columns("CosteParadaReal"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Case "Gastos"
                Me.txtTotalPrev.Value += grid.GetTotal(grid.Columns("ImportePrevA"), Janus.Windows.GridEX.AggregateFunction.Sum)
                Me.txtTotalReal.Value += grid.GetTotal(grid.Columns("ImporteRealA"), Janus.Windows.GridEX.AggregateFunction.Sum)
        End Select
    End Sub

#End Region

#Region "Eventos del formulario"

    ''' <summary>
    ''' Re-syncs the panels whenever the form regains focus.
    ''' </summary>
    Private Sub CIEstPrevReal_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        Me.ActivateControls()

    End Sub

    ''' <summary>
    ''' In design mode all set-up is skipped. At run time the panels are set first, then enum lists
    ''' and grid actions are loaded, and finally any IDActivo passed in Params seeds the asset
    ''' filter. Concatenating with String.Empty turns a missing key into an empty string.
    ''' </summary>
    Private Sub CIEstPrevReal_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Not Me.DesignMode Then

            Me.ActivateControls()
            Me.LoadEnums()
            Me.LoadGridActions()
            If Me.Params IsNot Nothing Then
                Dim ht As Hashtable = Me.Params
                Me.AdvActivo.Text = ht("IDActivo") & String.Empty
            End If
        End If
    End Sub

    ''' <summary>
    ''' Switching tabs updates the panels and makes the tab's grid the primary object, so later
    ''' queries fill that grid.
    ''' </summary>
    Private Sub TabOT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabOT.Click
        Me.ActivateControls()

        Dim grid As Cyrinex.Expertis.Engine.UI.Grid = Me.GridActivo
        Me.CIPrimaryObject = grid
    End Sub

    Private Sub CIPrevReal_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterClearing
        Me.LimpiarFiltros()
    End Sub

    ''' <summary>
    ''' Totals are computed after the query so that the active grid's column sums reflect the rows
    ''' just loaded.
    ''' </summary>
    Private Sub CIPrevReal_QueryExecuted(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles Me.QueryExecuted
        Me.CalcularTotales()
    End Sub

    Private Sub CIPrevReal_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        Me.FiltrarDatos(e)
    End Sub

#End Region

End Class
