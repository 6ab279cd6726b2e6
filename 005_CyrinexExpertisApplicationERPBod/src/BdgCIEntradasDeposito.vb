' Lists grape intake records (Entradas) in a query form filtered by many criteria, including
' IDDeposito. On load it adds a grid action, reads the market parameter and the latest harvest,
' fills the enum lists, sets the default harvest filter and applies any parameters passed by the
' caller. Each query turns the form controls and two hidden Guid fields into filter items. When
' results arrive it totals the quantity and works out a quantity-weighted mean grade. Option
' Compare Text makes string comparisons such as FwiIDFinca.Text = String.Empty case-insensitive.
Option Compare Text

#Region "  Imports  "
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business

#End Region

Partial Public Class BdgCIEntradasDeposito
    Inherits CIMnto

#Region "  Campos de todo Tipo  "
    ''' <summary>
    ''' Set only from the IDVino caller parameter and filtered on only while it is not Guid.Empty.
    ''' Reset when the filter is cleared.
    ''' </summary>
    Private mIDVino As Guid
    ''' <summary>
    ''' Market from BdgParametro. When it is not empty it limits both supplier searches to that
    ''' market.
    ''' </summary>
    Private mstrIDMercado As String
    ''' <summary>
    ''' Guid of the estate picked in the FwiIDFinca search. The box shows only the code, so the Guid
    ''' used for filtering is kept here.
    ''' </summary>
    Private mIDFinca As Guid
    ''' <summary>
    ''' Latest harvest. Used as the default Vendimia filter on load and again after each clear.
    ''' </summary>
    Private mintUltimaVendimia As Integer

#End Region

#Region "Constructor"

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

#End Region

#Region "Load"

    ''' <summary>
    ''' Order matters: LoadERPData must fill mintUltimaVendimia before LoadInitFilterCriteria reads
    ''' it, and LoadParams runs last so caller values override the defaults before the query runs.
    ''' </summary>
    Private Sub BdgCIEntradasDeposito_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadGridActions()
        LoadERPData()
        LoadEnums()
        LoadInitFilterCriteria()
        LoadParams()
    End Sub

    Private Sub LoadGridActions()

        Grid.Actions.Add("Ver Entrada de Uva", New ActionProcedure(AddressOf VerEntrada), ExpertisApp.GetIcon("xConsumos", Nothing))

    End Sub

    Private Sub LoadERPData()

        ' Datos del parametro
        mstrIDMercado = New BdgParametro().Mercado

        ' Datos Vendimia

        mintUltimaVendimia = ExpertisApp.ExecuteTask(Of Object, Integer)(AddressOf Business.Bodega.BdgVendimia.UltimaVendimia, New Object())

    End Sub

    Private Sub LoadEnums()
        Me.fwiTipoVariedad.DataSource = New EnumData("BdgTipoVariedad")
        Me.CmbTipoCartillista.DataSource = New EnumData("bdgTipoCartillista")
        EnumData.PopulateValueList("bdgTipoCartillista", Me.Grid.Columns("TipoCartillista"))
    End Sub

    Private Sub LoadInitFilterCriteria()
        fwiVendimia.Value = mintUltimaVendimia
    End Sub

    Private Sub LoadParams()
        If Not Params Is Nothing Then
            Dim ht As Hashtable = Params

            ' A wine parameter blanks the harvest filter so every harvest of that wine is listed.
            ' A Vendimia parameter is applied after this, so it wins if both are passed.
            If ht.ContainsKey("IDVino") Then
                Me.mIDVino = CType(ht("IDVino"), Guid)
                Me.fwiVendimia.Value = DBNull.Value
            End If
            If ht.ContainsKey("IDDeposito") Then Me.fwiIDDeposito.Value = Nz(ht("IDDeposito"), String.Empty)
            If ht.ContainsKey("Vendimia") Then Me.fwiVendimia.Value = Nz(ht("Vendimia"), DBNull.Value)

            ' The query runs automatically only when parameters were passed.
            Me.Execute()
        End If
    End Sub

#End Region

#Region "Acciones"

    'Ver Entrada de Uva
    Private Sub VerEntrada()
        ' Opens the intake form only when the current row has an IDEntrada, which is cast to
        ' Integer for the filter.
        If Length(Grid.Value("IDEntrada")) > 0 Then
            ExpertisApp.OpenForm("BDGENTR", New NumberFilterItem("IDEntrada", CType(Grid.Value("IDEntrada"), Integer)))
        End If
    End Sub

#End Region

#Region "Filtrado"
    ''' <summary>
    ''' Puts the latest harvest back after the base class has cleared the controls.
    ''' </summary>
    Private Sub BdgCIEntradasDeposito_FilterCleared(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.FilterCleared
        LoadInitFilterCriteria()
    End Sub

    Private Sub BdgCIEntradasDeposito_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        e.Filter.Add("IDProveedor", FilterOperator.GreaterThanOrEqual, FwiIDProveedorD.Text, FilterType.String)
        e.Filter.Add("IDProveedor", FilterOperator.LessThanOrEqual, FwiIDProveedorH.Text, FilterType.String)

        e.Filter.Add("IDCartillista", FilterOperator.Equal, FwiIDCartillista.Text, FilterType.String)

        e.Filter.Add("NEntrada", FilterOperator.GreaterThanOrEqual, FwiNEntradaD.Text, FilterType.Numeric)
        e.Filter.Add("NEntrada", FilterOperator.LessThanOrEqual, FwiNEntradaH.Text, FilterType.Numeric)

        e.Filter.Add("Fecha", FilterOperator.GreaterThanOrEqual, FwiFechaD.Text, FilterType.Date)
        e.Filter.Add("Fecha", FilterOperator.LessThanOrEqual, FwiFechaH.Text, FilterType.Date)

        e.Filter.Add("IDVariedad", FilterOperator.Equal, FwiIDVariedad.Text, FilterType.String)
        e.Filter.Add("IDMunicipio", FilterOperator.Equal, FwiIDMunicipio.Text, FilterType.String)
        ' The estate is filtered by the stored Guid, not by the displayed text, and only while the
        ' box has text.
        If FwiIDFinca.Text <> String.Empty Then
            e.Filter.Add(New GuidFilterItem("IDFinca", FilterOperator.Equal, mIDFinca))
        End If

        e.Filter.Add("TipoVariedad", FilterOperator.Equal, fwiTipoVariedad.Value, FilterType.Numeric)
        e.Filter.Add("Vendimia", FilterOperator.Equal, fwiVendimia.Value, FilterType.Numeric)
        e.Filter.Add("IDDeposito", FilterOperator.Equal, fwiIDDeposito.Value, FilterType.String)
        e.Filter.Add("TipoCartillista", FilterOperator.Equal, CmbTipoCartillista.Value, FilterType.Numeric)

        If Not mIDVino.Equals(Guid.Empty) Then e.Filter.Add(New GuidFilterItem("IDVino", FilterOperator.Equal, mIDVino))

        e.Filter.Add("IDZonaFinca", FilterOperator.Equal, advZonaFinca.Text, FilterType.String)
        e.Filter.Add("IDExplotacionFinca", FilterOperator.Equal, advExplotacionFinca.Text, FilterType.String)
        e.Filter.Add("IDExplotadorFincas", FilterOperator.Equal, advExplotadorFincas.Text, FilterType.String)

    End Sub

    Private Sub BdgCIEntradasDeposito_QueryExecuted(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles MyBase.QueryExecuted
        Sumar()
    End Sub

    ''' <summary>
    ''' Keeps a running weighted mean. For example, rows of 100 at grade 12 and 300 at grade 14 give
    ''' 12 after the first row and (100*12+300*14)/400 = 13.5 after the second, with 400 delivered.
    ''' A null Cantidad or Grado counts as 0. The guard avoids dividing by zero while the running
    ''' total is still zero.
    ''' </summary>
    Private Sub Sumar()
        Dim dblAcumCantidad As Double
        Dim dblAcumGrado As Double
        Dim dt As DataTable = CType(grid.DataSource, DataTable)
        If Not dt Is Nothing Then
            Dim dr As DataRow
            Dim dblCantidad As Double
            Dim dblGrado As Double
            For Each dr In dt.Rows
                dblCantidad = 0
                dblGrado = 0
                If Not dr.IsNull("Cantidad") Then dblCantidad = CType(dr("Cantidad"), Double)
                If Not dr.IsNull("Grado") Then dblGrado = CType(dr("Grado"), Double)
                If dblAcumCantidad + dblCantidad > 0 Then dblAcumGrado = (dblAcumCantidad * dblAcumGrado + dblCantidad * dblGrado) / (dblAcumCantidad + dblCantidad)
                dblAcumCantidad += dblCantidad
            Next
        End If
        ' The Double totals are converted implicitly to text.
        Me.fwiEntregado.Text = dblAcumCantidad
        Me.fwiGradoMedio.Text = dblAcumGrado
    End Sub

    ''' <summary>
    ''' Dropping the wine Guid here stops a filter passed by a caller from lasting past a manual
    ''' clear.
    ''' </summary>
    Protected Overrides Sub OnFilterClearing(ByVal e As EventArgs)
        MyBase.OnFilterClearing(e)
        Me.FwiFechaD.TextBox.Clear()
        Me.FwiFechaH.TextBox.Clear()
        Me.mIDVino = Guid.Empty
        Me.fwiVendimia.Value = mintUltimaVendimia
    End Sub

#End Region

#Region "Búsquedas avanzadas"

    Private Sub FwiIDProveedorD_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles FwiIDProveedorD.SetPredefinedFilter
        ' Length returns a count that is used as a Boolean, so a non-zero length means a market is
        ' set.
        If Length(Me.mstrIDMercado) Then
            e.Filter.Add("IDMercado", FilterOperator.Equal, mstrIDMercado, FilterType.String)
        End If
    End Sub

    Private Sub FwiIDProveedorH_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles FwiIDProveedorH.SetPredefinedFilter
        If Length(Me.mstrIDMercado) Then
            e.Filter.Add("IDMercado", FilterOperator.Equal, mstrIDMercado, FilterType.String)
        End If
    End Sub

    ''' <summary>
    ''' Takes IdFinca from the first selected row. An empty selection leaves the previous Guid as it
    ''' was.
    ''' </summary>
    Private Sub FwiIDFinca_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles FwiIDFinca.SelectionChanged
        If Not (e.Selected Is Nothing OrElse e.Selected.Rows.Count = 0) Then
            mIDFinca = CType(e.Selected.Rows(0).Item("IdFinca"), Guid)
        End If
    End Sub

    ''' <summary>
    ''' A selection event does not fire when the text is erased by hand, so this resets the stored
    ''' Guid.
    ''' </summary>
    Private Sub FwiIDFinca_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles FwiIDFinca.Validated
        If Me.FwiIDFinca.Text = String.Empty Then mIDFinca = Guid.Empty
    End Sub

#End Region

End Class
