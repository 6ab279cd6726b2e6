' Queries stock by article, warehouse, last inventory date range, stock range and inventoried
' status, and binds the result from either a lots view or a series view to the grid. Load fills
' the status combo and, when the form is opened with a Hashtable holding IDArticulo and IDAlmacen,
' puts those values in the filter fields and runs the query at once. Clearing the filter keeps the
' lots/series choice: FilterClearing saves it in mLotesChecked and FilterCleared restores it. A
' grid action opens the movements query form for the selected row.
Option Compare Text
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE

Public Class CIDesajusteStock

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
        'Agregar cualquier otra inicialización después de la llamada a InitializeComponent

        ExecuteActions.Visible = Janus.Windows.UI.InheritableBoolean.False
        ' The form queries as it opens, before Load: the lots view is the one chosen by then.
        optLotes.Checked = True

    End Sub

    ''' <summary>
    ''' Carries the lots option state across a filter clear; it is written only by FilterClearing
    ''' and read only by FilterCleared.
    ''' </summary>
    Private mLotesChecked As Boolean

    Private Sub Inventarios_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'cargamos el combo......
        cboInventariados.DataSource = New EnumData("enumBoolean")
        cboInventariados.Value = enumBoolean.Todos
        optLotes.Checked = True
        StockDesde.Value = Nothing
        StockHasta.Value = Nothing
        Grid.Actions.Add("Consultar movimientos", AddressOf AbrirConsultaMovimientos)

        ' Params of any other type are ignored, and the form waits for the user to run the query.
        If Not IsNothing(Me.Params) AndAlso TypeOf Me.Params Is Hashtable Then
            Dim parametros As Hashtable
            parametros = Me.Params
            advArticulo.Text = parametros.Item("IDArticulo")
            advAlmacen.Text = parametros.Item("IDAlmacen")
            Me.Execute()
        End If

    End Sub

    Private Sub Inventarios_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting

        e.Filter.Add("IDArticulo", FilterOperator.Equal, Me.advArticulo.Text, FilterType.String)
        e.Filter.Add("IDAlmacen", FilterOperator.Equal, Me.advAlmacen.Text, FilterType.String)
        ' Two conditions on the same field give an inclusive range, so a stock range of 0 to 10
        ' keeps rows whose stock is 0 or 10.
        e.Filter.Add("FechaUltimoInventario", FilterOperator.GreaterThanOrEqual, Me.FechaDesde.Value, FilterType.DateTime)
        e.Filter.Add("FechaUltimoInventario", FilterOperator.LessThanOrEqual, Me.FechaHasta.Value, FilterType.DateTime)
        e.Filter.Add("StockAlmacen", FilterOperator.GreaterThanOrEqual, StockDesde.Value, FilterType.Numeric)
        e.Filter.Add("StockAlmacen", FilterOperator.LessThanOrEqual, StockHasta.Value, FilterType.Numeric)
        ' Todos leaves the inventoried status unfiltered; 1 filters on True and any other value on
        ' False.
        If cboInventariados.Value <> enumBoolean.Todos Then
            e.Filter.Add("Inventariado", FilterOperator.Equal, (cboInventariados.Value = 1), FilterType.Boolean)
        End If

        Dim vista As String
        If optLotes.Checked Then
            vista = "vCIDesajusteStockLotes"
        ElseIf optSeries.Checked Then
            vista = "vCIDesajusteStockSeries"
        End If
        ' Rows are sorted by article, then by warehouse.
        Grid.DataSource = (New DataEngine).Filter(vista, e.Filter.InnerFilter, Nothing, "IDArticulo, IDAlmacen", False, False)

    End Sub

    Private Sub Inventarios_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        cboInventariados.Value = enumBoolean.Todos
        optLotes.Checked = mLotesChecked
        ' Series is set to the opposite of lots, so exactly one view option is selected after a
        ' clear.
        optSeries.Checked = Not optLotes.Checked
        StockDesde.Value = Nothing
        StockHasta.Value = Nothing
    End Sub

    Private Sub CIDesajusteStock_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterClearing
        mLotesChecked = optLotes.Checked
    End Sub

    Private Sub AbrirConsultaMovimientos()

        Dim p As New Hashtable

        p.Add("IDArticulo", Grid.Value("IDArticulo"))
        p.Add("IDAlmacen", Grid.Value("IDAlmacen"))
        ' An open CONSMOV form is closed first, so that it reopens with the selected row's article
        ' and warehouse as its parameters.
        If ExpertisApp.IsFormOpen("CONSMOV") Then ExpertisApp.CloseForm("CONSMOV")
        ExpertisApp.OpenForm("CONSMOV", Nothing, p, Nothing)

    End Sub

End Class
