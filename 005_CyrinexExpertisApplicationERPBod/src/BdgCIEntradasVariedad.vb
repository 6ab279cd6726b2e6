' Lists intake entries from a query on the CIMnto base, filtered by provider, entry number, date,
' variety, farm and vintage, with grid actions that open related forms for the selected row. On
' load it registers the grid actions, reads the market parameter and the latest vintage, fills the
' variety-type lists and sets the vintage filter to that latest vintage. Before each query,
' QueryExecuting turns the search controls into filter items. The farm filter uses the Guid kept
' in mIDFinca, which the farm search box sets when a farm is picked and clears when the box is
' emptied. Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class BdgCIEntradasVariedad
    Inherits Engine.UI.CIMnto

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()
    End Sub

#End Region

    ''' <summary>
    ''' The farm search box shows a code, but the filter needs the Guid, so it is captured on
    ''' selection; assigning Nothing resets it to Guid.Empty.
    ''' </summary>
    Private mIDFinca As Guid
    Private mstrIDMercado As String
    ''' <summary>
    ''' Read once on load and reused each time the filter is cleared, so restoring the default
    ''' vintage does not run the business task again.
    ''' </summary>
    Private mintUltimaVendimia As Integer
    Const CN_Cartillista As String = "BdgCartillista"
    Const CN_Finca As String = "MntoFinca"
    Const CN_Proveedor As String = "MPROV"


    ''' <summary>
    ''' LoadERPData must run before LoadInitFilterCriteria because it sets mintUltimaVendimia; in
    ''' the other order the vintage filter would start at 0.
    ''' </summary>
    Private Sub BdgCIEntradasVariedad_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        LoadGridActions()

        LoadERPData()

        LoadEnums()

        LoadInitFilterCriteria()
    End Sub

    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Ver Cartillista", AddressOf AccionVerCartillista)
        Me.Grid.Actions.Add("Ver Proveedor", AddressOf AccionVerProveedor)
        Me.Grid.Actions.Add("Ver Entrada", AddressOf AccionVerEntrada)
        Me.Grid.Actions.Add("Ver Finca", AddressOf AccionVerFinca)
        Me.Grid.Actions.Add("Abrir Trazabilidad", AddressOf AccionAbrirTrazabilidad)
    End Sub

    Private Sub LoadERPData()
        Dim odParametro As New BdgParametro
        ' Kept for the provider search boxes; when it is empty, provider lookups are not limited
        ' to a market.
        mstrIDMercado = odParametro.Mercado

        ' The task takes no real input, so a new Object is passed only to fill the argument.
        mintUltimaVendimia = ExpertisApp.ExecuteTask(Of Object, Integer)(AddressOf Business.Bodega.BdgVendimia.UltimaVendimia, New Object)

    End Sub

    Private Sub LoadEnums()
        Dim enumData As New Engine.UI.EnumData("BdgTipoVariedad")
        Me.fwiTipoVariedad.DataSource = enumData
        ' The same enum fills both the filter combo and the grid column's value list, so the grid
        ' shows names instead of raw codes.
        Engine.UI.EnumData.PopulateValueList("BdgTipoVariedad", Me.Grid.Columns("TipoVariedad"))
    End Sub

    Private Sub LoadInitFilterCriteria()
        Me.fwiVendimia.Value = mintUltimaVendimia
    End Sub

    Private Sub BdgCIEntradasVariedad_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        LoadInitFilterCriteria()
    End Sub

    Private Sub BdgCIEntradasVariedad_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        e.Filter.Add("IDExplotadorFincas", FilterOperator.Equal, Me.advExplotadorFincas.Text, FilterType.String)

        e.Filter.Add("IDTipoRecogida", FilterOperator.Equal, Me.cmbTipoRecogida.Value, FilterType.String)

        ' Each From/To pair of controls becomes an inclusive range (>= and <=) on one field, typed
        ' as string, number or date so it is compared correctly.
        e.Filter.Add("IDProveedor", FilterOperator.GreaterThanOrEqual, Me.FwiIDProveedorD.Text, FilterType.String)
        e.Filter.Add("IDProveedor", FilterOperator.LessThanOrEqual, Me.FwiIDProveedorH.Text, FilterType.String)
        e.Filter.Add("IDCartillista", FilterOperator.Equal, Me.FwiIDCartillista.Text, FilterType.String)
        e.Filter.Add("NEntrada", FilterOperator.GreaterThanOrEqual, Me.FwiNEntradaD.Text, FilterType.Number)
        e.Filter.Add("NEntrada", FilterOperator.LessThanOrEqual, Me.FwiNEntradaH.Text, FilterType.Number)
        e.Filter.Add("Fecha", FilterOperator.GreaterThanOrEqual, Me.FwiFechaD.Text, FilterType.Date)
        e.Filter.Add("Fecha", FilterOperator.LessThanOrEqual, Me.FwiFechaH.Text, FilterType.Date)
        e.Filter.Add("IDVariedad", FilterOperator.Equal, Me.FwiIDVariedad.Text, FilterType.String)
        e.Filter.Add("IDMunicipio", FilterOperator.Equal, Me.FwiIDMunicipio.Text, FilterType.String)
        ' The box text, not the Guid, decides whether the farm filter is added, so a Guid left
        ' from an earlier pick is ignored once the box is empty.
        If FwiIDFinca.Text <> String.Empty Then
            e.Filter.Add(New GuidFilterItem("IDFinca", FilterOperator.Equal, Me.mIDFinca))
        End If
        e.Filter.Add("TipoVariedad", FilterOperator.Equal, Me.fwiTipoVariedad.Value, FilterType.Number)
        e.Filter.Add("Vendimia", FilterOperator.Equal, Me.fwiVendimia.Value, FilterType.Number)
        e.Filter.Add("IDZonaFinca", FilterOperator.Equal, Me.advZonaFinca.Text, FilterType.String)
        e.Filter.Add("IDExplotacionFinca", FilterOperator.Equal, Me.advExplotacionFinca.Text, FilterType.String)


    End Sub

    Private Sub FwiIDProveedorD_SetPredefinedFilter(ByVal sender As System.Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles FwiIDProveedorD.SetPredefinedFilter
        If Length(mstrIDMercado) <> 0 Then e.Filter.Add("IDMercado", FilterOperator.Equal, mstrIDMercado, FilterType.String)
    End Sub

    Private Sub FwiIDProveedorH_SetPredefinedFilter(ByVal sender As System.Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles FwiIDProveedorH.SetPredefinedFilter
        If Length(mstrIDMercado) <> 0 Then e.Filter.Add("IDMercado", FilterOperator.Equal, mstrIDMercado, FilterType.String)
    End Sub

#Region "Eventos del buscador Finca"

    Private Sub FwiIDFinca_SelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs) Handles FwiIDFinca.SelectionChanged
        ' An empty or missing selection keeps the previously stored Guid.
        If (e.Selected IsNot Nothing) AndAlso (e.Selected.Rows.Count <> 0) Then
            mIDFinca = CType(e.Selected.Rows(0)("IdFinca"), Guid)
        End If
    End Sub

    Private Sub FwiIDFinca_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles FwiIDFinca.Validated
        'Esta condicion indica que el contenido del buscador es vacio
        If FwiIDFinca.Text = String.Empty Then
            Me.mIDFinca = Nothing
        End If
    End Sub

#End Region


    Private Sub AccionVerEntrada()

        Try
            ' CLng throws if the row has no usable IDEntrada; the catch reports the message
            ' instead of letting the action fail.
            Dim lngIDEntrada As Long = CLng(Me.Grid.Value("IDEntrada"))
            ExpertisApp.OpenForm("BDGENTR", New NumberFilterItem("IDEntrada", FilterOperator.Equal, lngIDEntrada))

        Catch ex As Exception
            System.Windows.Forms.MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub AccionVerCartillista()

        If Length(Me.Grid.GetValue("IDCartillista")) = 0 Then
            Exit Sub
        End If
        'cargar la pantalla de cartillista

        If ExpertisApp.IsFormOpen(CN_Cartillista) Then
            ExpertisApp.CloseForm(CN_Cartillista)
        End If
        ExpertisApp.OpenForm(CN_Cartillista, New StringFilterItem("IDCartillista", Me.Grid.GetValue("IDCartillista")))

    End Sub
    Private Sub AccionVerProveedor()

        ' Without a provider on the row there is nothing to open.
        If Length(Me.Grid.GetValue("IDProveedor")) = 0 Then
            Exit Sub
        End If


        If ExpertisApp.IsFormOpen(CN_Proveedor) Then
            ExpertisApp.CloseForm(CN_Proveedor)

        End If
        ExpertisApp.OpenForm(CN_Proveedor, New StringFilterItem("IDProveedor", Me.Grid.GetValue("IDProveedor")))


    End Sub

    Private Sub AccionVerFinca()
        ' Only rows with a farm key open the farm form.
        If Length(Me.Grid.GetValue("IDFinca")) = 0 Then
            Exit Sub
        End If


        If ExpertisApp.IsFormOpen(CN_Finca) Then
            ExpertisApp.CloseForm(CN_Finca)

        End If
        ExpertisApp.OpenForm(CN_Finca, New StringFilterItem("IDFinca", Me.Grid.GetValue("IDFinca")))
    End Sub

    'Abrir botón Trazabilidad
    Private Sub AccionAbrirTrazabilidad()
        Dim ht As New Hashtable()

        ' The trace form receives the entry key under IDEntradaUva, together with the EntradaUva
        ' flag set to True.
        ht.Add("IDEntradaUva", Grid.GetValue("IDEntrada"))
        ht.Add("EntradaUva", True)

        AbrirConsultaTrazabilidad(ht)

    End Sub
End Class
