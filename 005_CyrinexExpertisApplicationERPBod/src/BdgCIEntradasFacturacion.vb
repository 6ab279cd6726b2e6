' A query form that filters a grid of entries, totals its rows and opens related forms from grid
' actions. On load it registers the grid actions, reads the market parameter and the latest
' vintage, binds the enum lists, and presets the vintage filter. Before each query, QueryExecuting
' turns the search controls into filter items. After each query, Sumar totals the returned rows
' into the summary fields. The estate lookup shows only text, so the Guid of the chosen estate is
' kept in mIDFinca between selection and query.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Bodega

Public Class BdgCIEntradasFacturacion

#Region " Declaraciones de variables "

    ''' <summary>
    ''' Guid of the estate picked in FwiIDFinca. It is set on selection and reset to Guid.Empty when
    ''' the lookup text is emptied. The query reads it only while FwiIDFinca has text.
    ''' </summary>
    Dim mIDFinca As Guid
    ''' <summary>
    ''' Market read from BdgParametro at load. When it has length zero, the provider lookups get no
    ''' market filter.
    ''' </summary>
    Dim mstrIDMercado As String
    ''' <summary>
    ''' Latest vintage, used as the default Vendimia filter at load and again after the filter is
    ''' cleared.
    ''' </summary>
    Dim mintUltimaVendimia As Integer
    Private Const CN_Finca As String = "MntoFinca"
    Private Const CN_Proveedor As String = "MPROV"
#End Region

#Region " Funciones Privadas "
    ''' <summary>
    ''' Limits the "from" provider lookup to the configured market. The "to" lookup below applies
    ''' the same rule.
    ''' </summary>
    Private Sub FwiIDProveedorD_SetPredefinedFilter1(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles FwiIDProveedorD.SetPredefinedFilter
        If Length(mstrIDMercado) <> 0 Then
            e.Filter.Add("IdMercado", FilterOperator.Equal, mstrIDMercado, FilterType.String)
        End If
    End Sub

    Private Sub FwiIDProveedorH_SetPredefinedFilter1(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles FwiIDProveedorH.SetPredefinedFilter
        If Length(mstrIDMercado) <> 0 Then
            e.Filter.Add("IdMercado", FilterOperator.Equal, mstrIDMercado, FilterType.String)
        End If
    End Sub

    ''' <summary>
    ''' Computes three totals from the grid rows: declared boxes, delivered net kilos, and a
    ''' kilo-weighted average grade. The average is updated as a running value. For example, 1000 kg
    ''' at grade 12 gives an average of 12. Adding 500 kg at grade 15 gives (1000*12 + 500*15) /
    ''' 1500 = 13. Null Neto, Grado or Declarado values count as 0.
    ''' </summary>
    Private Sub Sumar()

        'Calculamos la información de la entrada
        Dim dt As DataTable

        Dim CajasDeclaradas As Double
        Dim KilosEntregados As Double
        Dim GradoMedio As Double

        ' With no data source, every total stays 0.
        dt = Grid.DataSource

        If Not dt Is Nothing Then

            Dim Kilos As Double
            Dim Grado As Double

            Dim dr As DataRow

            For Each dr In dt.Rows
                Kilos = CType(Nz(dr.Item("Neto"), 0), Double)
                Grado = CType(Nz(dr.Item("Grado"), 0), Double)

                ' Skips the average update while the kilos so far total zero, which avoids
                ' dividing by zero. A zero-kilo row later on leaves the average unchanged.
                If Nz(KilosEntregados, 0) + Kilos > 0 Then
                    GradoMedio = CType(Nz(((KilosEntregados * GradoMedio) + (Kilos * Grado)) / (KilosEntregados + Kilos), 0), Double)
                End If

                KilosEntregados = Nz(KilosEntregados, 0) + Kilos
                CajasDeclaradas = Nz(CajasDeclaradas, 0) + Nz(dr.Item("Declarado"), 0)
            Next

        End If

        fwiDeclarado.Text = CajasDeclaradas
        fwiEntregado.Text = KilosEntregados
        fwiGradoMedio.Text = GradoMedio

    End Sub

#End Region

#Region " Controles de Expertis "
    ''' <summary>
    ''' LoadERPData must run before LoadInitFilterCriteria, because the default vintage filter reads
    ''' mintUltimaVendimia.
    ''' </summary>
    Private Sub FwBdgCIEntradasFacturacion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadGridActions()
        LoadERPData()
        LoadEnums()
        LoadInitFilterCriteria()
    End Sub

#Region "Cargar Listados y Datos"

    Private Sub LoadGridActions()
        grid.Actions.Add("Ver Entrada", New ActionProcedure(AddressOf AccionVerEntrada))
        grid.Actions.Add("Ver Proveedor", New ActionProcedure(AddressOf AccionVerProveedor))
        grid.Actions.Add("Ver Finca", New ActionProcedure(AddressOf AccionVerFinca))
        grid.Actions.Add("Abrir Trazabilidad", New ActionProcedure(AddressOf AccionAbrirTrazabilidad))
    End Sub

    Private Sub LoadERPData()
        Dim objParametro As New Business.Bodega.BdgParametro
        mstrIDMercado = objParametro.Mercado

        ' Runs the UltimaVendimia business task through ExpertisApp and stores its integer result.
        mintUltimaVendimia = ExpertisApp.ExecuteTask(Of Object, Integer)(AddressOf Business.Bodega.BdgVendimia.UltimaVendimia, New Object)
    End Sub

    Private Sub LoadEnums()
        fwiTipoVariedad.DataSource = New EnumData("BdgTipoVariedad")
        fwiTipo.DataSource = New EnumData("enumTipoFacturacion")

        ' Fills the value lists of the Tipo and TipoVariedad grid columns from the same enums as
        ' the filter combos, so those columns show enum entries instead of raw numbers.
        EnumData.PopulateValueList("enumTipoFacturacion", grid.Columns("Tipo"))
        EnumData.PopulateValueList("BdgTipoVariedad", grid.Columns("TipoVariedad"))
    End Sub
    Private Sub LoadInitFilterCriteria()
        fwiVendimia.Value = mintUltimaVendimia
    End Sub

#End Region


    ''' <summary>
    ''' Clearing the filter brings back the latest vintage as the default.
    ''' </summary>
    Private Sub BdgCIEntradasFacturacion_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        LoadInitFilterCriteria()
    End Sub
    ''' <summary>
    ''' Each search control adds one filter item. The D/H control pairs give inclusive ranges on
    ''' provider, entry number and date. The estate filter uses the stored Guid instead of the
    ''' lookup text, and it is added only when FwiIDFinca has text.
    ''' </summary>
    Private Sub FwBdgCIEntradasFacturacion_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        e.Filter.Add("IDExplotadorFincas", FilterOperator.Equal, advExplotadorFincas.Text, FilterType.String)

        e.Filter.Add("IDProveedor", FilterOperator.GreaterThanOrEqual, FwiIDProveedorD.Text, FilterType.String)
        e.Filter.Add("IDProveedor", FilterOperator.LessThanOrEqual, FwiIDProveedorH.Text, FilterType.String)
        e.Filter.Add("NEntrada", FilterOperator.GreaterThanOrEqual, FwiNEntradaD.Text, FilterType.String)
        e.Filter.Add("NEntrada", FilterOperator.LessThanOrEqual, FwiNEntradaH.Text, FilterType.String)
        e.Filter.Add("Fecha", FilterOperator.GreaterThanOrEqual, FwiFechaD.Text, FilterType.Date)
        e.Filter.Add("Fecha", FilterOperator.LessThanOrEqual, FwiFechaH.Text, FilterType.Date)
        e.Filter.Add("IDVariedad", FilterOperator.Equal, FwiIDVariedad.Text, FilterType.String)
        e.Filter.Add("IDMunicipio", FilterOperator.Equal, FwiIDMunicipio.Text, FilterType.String)
        If FwiIDFinca.Text <> String.Empty Then e.Filter.Add(New GuidFilterItem("IDFinca", FilterOperator.Equal, mIDFinca))
        e.Filter.Add("TipoVariedad", FilterOperator.Equal, fwiTipoVariedad.Value, FilterType.Numeric)
        e.Filter.Add("Tipo", FilterOperator.Equal, fwiTipo.Value, FilterType.Numeric)
        e.Filter.Add("Vendimia", FilterOperator.Equal, fwiVendimia.Value, FilterType.Numeric)
        e.Filter.Add("IdBodega", FilterOperator.Equal, FwiIdBodega.Value, FilterType.Guid)
        e.Filter.Add("IDZonaFinca", FilterOperator.Equal, advZonaFinca.Text, FilterType.String)
        e.Filter.Add("IDExplotacionFinca", FilterOperator.Equal, advExplotacionFinca.Text, FilterType.String)
        e.Filter.Add("IDTipoRecogida", FilterOperator.Equal, cmbTipoRecogida.Value, FilterType.String)

    End Sub
    ''' <summary>
    ''' Recalculates the summary fields after every query, using the new grid contents.
    ''' </summary>
    Private Sub BdgCIEntradasFacturacion_QueryExecuted(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutedEventArgs) Handles MyBase.QueryExecuted
        Sumar()
    End Sub

    Private Sub FwiIDFinca_SelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs) Handles FwiIDFinca.SelectionChanged
        ' Keeps the IdFinca of the first selected row. An empty selection leaves the previous
        ' value in place.
        If (Not e.Selected Is Nothing AndAlso e.Selected.Rows.Count <> 0) Then mIDFinca = e.Selected.Rows(0).Item("IdFinca")
    End Sub

    ''' <summary>
    ''' Resets the stored Guid when the lookup text is emptied, so a later selection starts from
    ''' Guid.Empty.
    ''' </summary>
    Private Sub FwiIDFinca_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles FwiIDFinca.Validated
        If FwiIDFinca.Text = String.Empty Then mIDFinca = Guid.Empty
    End Sub

    ''' <summary>
    ''' Any error raised while reading the row value or opening the form is shown in a message box.
    ''' </summary>
    Private Sub AccionVerEntrada()
        Try
            Dim lngIDEntrada As Long = grid.Value("IDEntrada")
            ExpertisApp.OpenForm("BDGENTR", New NumberFilterItem("IDEntrada", FilterOperator.Equal, lngIDEntrada))
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub AccionVerProveedor()
        If Length(Grid.GetValue("IDProveedor")) = 0 Then
            Return
        End If
        ' Closes the form first if it is already open, so it opens again filtered to the current
        ' row's provider.
        If ExpertisApp.IsFormOpen(CN_Proveedor) Then
            ExpertisApp.CloseForm(CN_Proveedor)
        End If
        ExpertisApp.OpenForm(CN_Proveedor, New StringFilterItem("IDProveedor", Grid.GetValue("IDProveedor")), Nothing, Nothing)
    End Sub

    Private Sub AccionVerFinca()
        If Length(Grid.GetValue("CFinca")) = 0 Then
            Return
        End If
        ' Same close-then-open step as for providers, keyed on the row's CFinca.
        If ExpertisApp.IsFormOpen(CN_Finca) Then
            ExpertisApp.CloseForm(CN_Finca)
        End If
        ExpertisApp.OpenForm(CN_Finca, New StringFilterItem("CFinca", Grid.GetValue("CFinca")), Nothing, Nothing)
    End Sub


    ''' <summary>
    ''' Passes the row's IDEntrada as IDEntradaUva, together with EntradaUva = True, to
    ''' General.AbrirConsultaTrazabilidad.
    ''' </summary>
    Private Sub AccionAbrirTrazabilidad()
        Dim hParametros As New Hashtable
        hParametros.Add("IDEntradaUva", grid.GetValue("IDEntrada"))
        hParametros.Add("EntradaUva", True)
        General.AbrirConsultaTrazabilidad(hParametros)
    End Sub

#End Region

End Class
