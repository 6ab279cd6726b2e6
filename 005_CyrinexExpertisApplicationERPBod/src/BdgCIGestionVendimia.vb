' Query screen for grape-harvest intake entries: it builds the grid query from the criteria
' controls and offers row actions that open related forms or the traceability query. On load it
' reads the market parameter, sets the harvest year to the latest one, registers the grid actions
' and fills the enum lists. The farm filter relies on a Guid held in a field that the farm
' lookup's events keep up to date. Option Compare Text makes this file's string comparisons
' case-insensitive.
Option Compare Text

#Region " Imports "

Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.Obra.ControlCostos
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum

#End Region

Public Class BdgCIGestionVendimia

#Region "Declaraciones"

    Private strLinesCountMessage As String
    ''' <summary>
    ''' Market code read from the parameters on load; when it is non-empty, both supplier lookups
    ''' are limited to suppliers of that market.
    ''' </summary>
    Private mstrIDMercado As String
    ''' <summary>
    ''' Form keys used to close any open instance of the related form and then open it filtered by
    ''' the current row.
    ''' </summary>
    Private Const CN_Cartillista = "BdgCartillista"
    Private Const CN_Finca = "MntoFinca"
    Private Const CN_Proveedor = "MPROV"

#End Region

    ''' <summary>
    ''' Gives the grid's TipoVariedad column its enum value list, so the column shows descriptions
    ''' rather than raw numbers.
    ''' </summary>
    Public Sub New()

        ' Llamada necesaria para el Diseñador de Windows Forms.
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        EnumData.PopulateValueList("BdgTipoVariedad", Grid.Columns("TipoVariedad"))
    End Sub

#Region "Inicialización"

    ''' <summary>
    ''' The market must be loaded here, before any supplier lookup raises SetPredefinedFilter, or
    ''' that filter would be skipped.
    ''' </summary>
    Private Sub FwBdgCIEntradas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        mstrIDMercado = (New BdgParametro).Mercado
        ' Runs the business task that returns the latest harvest, so queries start filtered to
        ' that harvest by default.
        fwiVendimia.Value = ExpertisApp.ExecuteTask(Of Object, Integer)(AddressOf Business.Bodega.BdgVendimia.UltimaVendimia, New Object)

        LoadGridActions()
        LoadEnums()

    End Sub

    ''' <summary>
    ''' Each Boolean combo starts as enumNotSet, which QueryExecuting treats as "no filter" on that
    ''' flag.
    ''' </summary>
    Private Sub LoadEnums()
        CmbTipoCartillista.DataSource = New EnumData("bdgTipoCartillista")
        EnumData.PopulateValueList("bdgTipoCartillista", Grid.Columns("TipoCartillista"))

        cmbTaraPendiente.DataSource = New EnumData("enumBoolean")
        cmbTaraPendiente.Value = enumBoolean.enumNotSet

        cmbAnalisisPendiente.DataSource = New EnumData("enumBoolean")
        cmbAnalisisPendiente.Value = enumBoolean.enumNotSet

        cmbDepositoPendiente.DataSource = New EnumData("enumBoolean")
        cmbDepositoPendiente.Value = enumBoolean.enumNotSet

        '************ albaranes de recogida con/sin albaran de origen
        cmbAlbaranOrigen.DataSource = New EnumData("enumBoolean")
        cmbAlbaranOrigen.Value = enumBoolean.enumNotSet

        fwiTipoVariedad.DataSource = New EnumData("BdgTipoVariedad")

    End Sub

    ''' <summary>
    ''' Each caption becomes a grid row action bound to the handler that acts on the current row.
    ''' </summary>
    Private Sub LoadGridActions()
        Grid.Actions.Add("Ver Entrada", AddressOf AccionVerEntrada)
        Grid.Actions.Add("Ver Proveedor", AddressOf AccionVerProveedor)
        Grid.Actions.Add("Ver Finca", AddressOf AccionVerFinca)
        Grid.Actions.Add("Ver Cartillista", AddressOf AccionVerCartillista)
        Grid.Actions.Add("Abrir Trazabilidad", AddressOf AccionAbrirTrazabilidad)
    End Sub
    ''' <summary>
    ''' The id is cast to Long inside Try, so a value that cannot be converted shows its message
    ''' instead of throwing.
    ''' </summary>
    Private Sub AccionVerEntrada()
        Try
            Dim lngIDEntrada As Long = CType(Grid.Value("IDEntrada"), Long)
            ExpertisApp.OpenForm("BDGENTR", New NumberFilterItem("IDEntrada", lngIDEntrada))
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Does nothing when the row has no cartillista id.
    ''' </summary>
    Private Sub AccionVerCartillista()
        If Length(Grid.GetValue("IDCartillista")) = 0 Then Exit Sub
        If ExpertisApp.IsFormOpen(CN_Cartillista) Then ExpertisApp.CloseForm(CN_Cartillista)
        ExpertisApp.OpenForm(CN_Cartillista, New StringFilterItem("IDCartillista", Grid.GetValue("IDCartillista")))
    End Sub

    ''' <summary>
    ''' The grid column IDProveedorFra is passed to the supplier form as the filter field
    ''' IDProveedor.
    ''' </summary>
    Private Sub AccionVerProveedor()
        If Length(Grid.GetValue("IDProveedorFra")) = 0 Then Exit Sub
        If ExpertisApp.IsFormOpen(CN_Proveedor) Then ExpertisApp.CloseForm(CN_Proveedor)
        ExpertisApp.OpenForm(CN_Proveedor, New StringFilterItem("IDProveedor", Grid.GetValue("IDProveedorFra")))
    End Sub
    Private Sub AccionVerFinca()
        If Length(Grid.GetValue("IDFinca")) = 0 Then Exit Sub
        If ExpertisApp.IsFormOpen(CN_Finca) Then ExpertisApp.CloseForm(CN_Finca)
        ExpertisApp.OpenForm(CN_Finca, New StringFilterItem("IDFinca", Grid.GetValue("IDFinca")))
    End Sub
    ''' <summary>
    ''' Passes the row's entry id with the EntradaUva flag set to True, so the traceability query
    ''' starts from this grape entry.
    ''' </summary>
    Private Sub AccionAbrirTrazabilidad()
        Dim htFiltro As New Hashtable
        htFiltro.Add("IDEntradaUva", Grid.GetValue("IDEntrada"))
        htFiltro.Add("EntradaUva", True)
        General.AbrirConsultaTrazabilidad(htFiltro)
    End Sub

#End Region

    ''' <summary>
    ''' Limits the "from" supplier lookup to the configured market.
    ''' </summary>
    Private Sub FwiIDProveedorD_SetPredefinedFilter1(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles FwiIDProveedorD.SetPredefinedFilter
        If Len(mstrIDMercado) <> 0 Then
            e.Filter.Add("IdMercado", FilterOperator.Equal, mstrIDMercado, FilterType.String)
        End If

    End Sub
    ''' <summary>
    ''' Same market restriction for the "to" supplier lookup.
    ''' </summary>
    Private Sub FwiIDProveedorH_SetPredefinedFilter1(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles FwiIDProveedorH.SetPredefinedFilter
        If Len(mstrIDMercado) <> 0 Then
            e.Filter.Add("IdMercado", FilterOperator.Equal, mstrIDMercado, FilterType.String)
        End If

    End Sub

    ''' <summary>
    ''' Builds the grid query. The D/H pairs for supplier, entry number and date become inclusive
    ''' ranges (&gt;= and &lt;=), so entering 5 and 9 as entry numbers asks for 5 through 9.
    ''' </summary>
    Private Sub FwBdgCIEntradas_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        e.Filter.Add("IDExplotadorFincas", FilterOperator.Equal, advExplotadorFincas.Text, FilterType.String)
        e.Filter.Add("IDTipoRecogida", FilterOperator.Equal, cmbTipoRecogida.Value, FilterType.String)
        e.Filter.Add("IDProveedorFra", FilterOperator.BiggerOrEqual, FwiIDProveedorD.Text, FilterType.String)
        e.Filter.Add("IDProveedorFra", FilterOperator.LessOrEqual, FwiIDProveedorH.Text, FilterType.String)
        e.Filter.Add("IDCartillista", FilterOperator.Equal, FwiIDCartillista.Text, FilterType.String)
        e.Filter.Add("IDExplotacionFinca", FilterOperator.Equal, advExplotacionFinca.Text, FilterType.String)
        e.Filter.Add("IDZonaFinca", FilterOperator.Equal, advZonaFinca.Text, FilterType.String)
        e.Filter.Add("NEntrada", FilterOperator.BiggerOrEqual, FwiNEntradaD.Text, FilterType.String)
        e.Filter.Add("NEntrada", FilterOperator.LessOrEqual, FwiNEntradaH.Text, FilterType.String)
        e.Filter.Add("Fecha", FilterOperator.BiggerOrEqual, FwiFechaD.Text, FilterType.DateTime)
        e.Filter.Add("Fecha", FilterOperator.LessOrEqual, FwiFechaH.Text, FilterType.DateTime)
        e.Filter.Add("IDVariedad", FilterOperator.Equal, FwiIDVariedad.Text, FilterType.String)

        e.Filter.Add("IDMunicipio", FilterOperator.Equal, FwiIDMunicipio.Text, FilterType.String)
        ' Filters on the Guid captured when a farm was picked, not on the typed text, and only
        ' while the lookup shows text.
        If FwiIDFinca.Text <> String.Empty Then
            e.Filter.Add(New GuidFilterItem("IDFinca", FilterOperator.Equal, mIDFinca))
        End If

        e.Filter.Add("TipoVariedad", FilterOperator.Equal, fwiTipoVariedad.Value, FilterType.Numeric)
        e.Filter.Add("Vendimia", FilterOperator.Equal, fwiVendimia.Value, FilterType.Numeric)
        e.Filter.Add("IdBodega", FilterOperator.Equal, FwiIdBodega.Value, FilterType.Guid)
        e.Filter.Add("TipoCartillista", FilterOperator.Equal, CmbTipoCartillista.Value, FilterType.Numeric)

        e.Filter.Add("IDExplotadorFincas", FilterOperator.Equal, advExplotador.Value)
        e.Filter.Add("Matricula", FilterOperator.Equal, txtMatricula.Text)

        ' A Boolean flag filter is added only when its combo differs from enumNotSet, so an
        ' untouched combo returns entries both with and without that flag.
        If cmbDepositoPendiente.Value <> enumBoolean.enumNotSet Then _
            e.Filter.Add("DepositosPendiente", FilterOperator.Equal, cmbDepositoPendiente.Value, FilterType.Boolean)
        If cmbAnalisisPendiente.Value <> enumBoolean.enumNotSet Then _
            e.Filter.Add("AnalisisPendiente", FilterOperator.Equal, cmbAnalisisPendiente.Value, FilterType.Boolean)
        If cmbTaraPendiente.Value <> enumBoolean.enumNotSet Then _
            e.Filter.Add("TaraPendiente", FilterOperator.Equal, cmbTaraPendiente.Value, FilterType.Boolean)
        '************ albaranes de recogida con/sin albaran de origen
        If cmbAlbaranOrigen.Value <> enumBoolean.enumNotSet Then _
            e.Filter.Add("TieneAlbaranOrigen", FilterOperator.Equal, cmbAlbaranOrigen.Value, FilterType.Boolean)

    End Sub

    ''' <summary>
    ''' Guid of the farm last chosen in the farm lookup, read by QueryExecuting.
    ''' </summary>
    Dim mIDFinca As Guid
    Private Sub FwiIDFinca_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles FwiIDFinca.SelectionChanged
        ' Rows.Count is used as a Boolean, so any count other than zero counts as a selection;
        ' only the first row's IdFinca is kept.
        If e.Selected IsNot Nothing AndAlso e.Selected.Rows.Count Then
            mIDFinca = CType(e.Selected.Rows(0)("IdFinca"), Guid)
        End If
    End Sub

    ''' <summary>
    ''' When the lookup is cleared, the stored Guid is reset to Guid.Empty.
    ''' </summary>
    Private Sub FwiIDFinca_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles FwiIDFinca.Validated
        If FwiIDFinca.Text = String.Empty Then
            mIDFinca = Guid.Empty
        End If
    End Sub

    ''' <summary>
    ''' Reports are filtered only by the selected harvest, not by the other query criteria.
    ''' </summary>
    Private Sub BdgCIGestionVendimia_SetReportSelectionCriteria(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportSelectionCriteriaEventArgs) Handles Me.SetReportSelectionCriteria
        e.Filter.Add("Vendimia", FilterOperator.Equal, fwiVendimia.Value, FilterType.Numeric)
    End Sub
End Class
