' Provides a query form over cartillista and farm records whose search controls become the query's
' filter conditions. Just before each query runs, QueryExecuting reads the controls and adds one
' condition per field. Load and FilterCleared both blank the year, polygon and parcel fields. Load
' also adds a grid action that opens the current row's cartillista in its own form.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class BdgCICartillistaFinca
    Inherits CIMnto

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Fills the grid's TipoCartillista column from the bdgTipoCartillista enum, the same enum Load
    ''' binds to the CmbTipoCartillista filter.
    ''' </summary>
    Private Sub LoadEnums()
        EnumData.PopulateValueList("bdgTipoCartillista", Grid.Columns("TipoCartillista"))
    End Sub

    ''' <summary>
    ''' Both Value and Text are cleared because QueryExecuting reads Text, so a stale number cannot
    ''' reach the next query.
    ''' </summary>
    Private Sub BdgCICartillistaFinca_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        FwiAnio.Value = Nothing
        FwiAnio.Text = String.Empty
        FwiPoligono.Value = Nothing
        FwiPoligono.Text = String.Empty
        FwiParcela.Value = Nothing
        FwiParcela.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Provider and cartillista get a from/to pair on one column, compared as strings: D "100" and
    ''' H "200" give IDProveedor &gt;= "100" and &lt;= "200". Every other control adds a single
    ''' equality condition.
    ''' </summary>
    Private Sub BdgCICartillistaFinca_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) Handles Me.QueryExecuting
        e.Filter.Add("IDProveedor", FilterOperator.GreaterThanOrEqual, AdvIdProveedorD.Text, FilterType.String)
        e.Filter.Add("IDProveedor", FilterOperator.LessThanOrEqual, AdvIdProveedorH.Text, FilterType.String)
        e.Filter.Add("IdCartillista", FilterOperator.GreaterThanOrEqual, AdvIdCartillistaD.Text, FilterType.String)
        e.Filter.Add("IdCartillista", FilterOperator.LessThanOrEqual, AdvIdCartillistaH.Text, FilterType.String)
        e.Filter.Add("IdFinca", FilterOperator.Equal, AdvIdFinca.Value, FilterType.Guid)
        e.Filter.Add("IDZonaFinca", FilterOperator.Equal, advZonaFinca.Value, FilterType.String)
        e.Filter.Add("IDExplotacionFinca", FilterOperator.Equal, advExplotacionFinca.Value, FilterType.String)

        e.Filter.Add("IdVariedad", FilterOperator.Equal, AdvIdVariedad.Text, FilterType.String)
        e.Filter.Add("IdMunicipio", FilterOperator.Equal, AdvIdMunicipio.Text, FilterType.String)
        ' Year, polygon and parcel pass their typed text as numeric filters.
        e.Filter.Add("Año", FilterOperator.Equal, FwiAnio.Text, FilterType.Numeric)
        e.Filter.Add("Poligono", FilterOperator.Equal, FwiPoligono.Text, FilterType.Numeric)
        e.Filter.Add("Parcela", FilterOperator.Equal, FwiParcela.Text, FilterType.Numeric)
        e.Filter.Add("TipoCartillista", FilterOperator.Equal, CmbTipoCartillista.Value, FilterType.Numeric)

        e.Filter.Add("IDRiesgo", FilterOperator.Equal, cmbIDRiego.Value, FilterType.String)
        e.Filter.Add("IDMarco", FilterOperator.Equal, cmbIDMarco.Value, FilterType.String)
        e.Filter.Add("IDSuelo", FilterOperator.Equal, cmbIDSuelo.Value, FilterType.String)
        e.Filter.Add("IDTipoViñedo", FilterOperator.Equal, cmbIDTipoViñedo.Value, FilterType.String)
        e.Filter.Add("PortaInjerto", FilterOperator.Equal, txtPortaInjerto.Text, FilterType.String)

    End Sub

    ''' <summary>
    ''' Any exception is shown in a message box rather than propagating out of the grid action.
    ''' </summary>
    Private Sub VerCartillista()
        Try
            Dim idcartillista As String = CType(Grid.Value("IDCartillista"), String)
            ExpertisApp.OpenForm("BdgCartillista", New StringFilterItem("IDCartillista", FilterOperator.Equal, idcartillista), Nothing, Nothing)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub BdgCICartillistaFinca_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' VerCartillista runs only as this grid action and is not called directly.
        Grid.Actions.Add("Ver Cartillista", AddressOf VerCartillista)
        CmbTipoCartillista.DataSource = New EnumData("bdgTipoCartillista")
        LoadEnums()
        ' Repeats the FilterCleared reset so the form opens with these fields empty.
        FwiAnio.Value = Nothing
        FwiAnio.Text = String.Empty
        FwiPoligono.Value = Nothing
        FwiPoligono.Text = String.Empty
        FwiParcela.Value = Nothing
        FwiParcela.Text = String.Empty
    End Sub
End Class
