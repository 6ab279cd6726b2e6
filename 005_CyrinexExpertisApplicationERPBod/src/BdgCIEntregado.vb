' Displays delivered and maximum quantities by supplier and cartillista for a vintage in a grid,
' with totals. On load it reads the market from the parameters, sets the vintage to the latest one
' and fills the TipoCartillista lists. Each query is filtered by the supplier, cartillista,
' vintage and type controls, and the totals are then recomputed. A grid action opens the
' BdgCartillista form for the selected row.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class BdgCIEntregado

    Private strLinesCountMessage As String
    ''' <summary>
    ''' Market ID read from BdgParametro on load; it restricts the supplier search only when
    ''' non-empty.
    ''' </summary>
    Private mstrIDMercado As String

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
    End Sub

#End Region

    Protected Overrides Sub OnFilterClearing(ByVal e As System.EventArgs)
        MyBase.OnFilterClearing(e)

    End Sub

    Private Sub LoadEnums()
        EnumData.PopulateValueList("bdgTipoCartillista" _
                                    , Grid.Columns("TipoCartillista"))
    End Sub
    ''' <summary>
    ''' Adds up EntrgdT, EntrgdB, MaxT and MaxB over every row of the grid's table and shows the
    ''' sums, e.g. EntrgdT values 10 and 5 give 15.
    ''' </summary>
    Private Sub Sumar()
        Dim vMaxB As Double
        Dim vEntregadoB As Double
        Dim vEntregadoT As Double
        Dim vMaxT As Double

        Dim tbl As DataTable
        Dim drow As DataRow
        ' DataSource is expected to be a DataTable; when it is Nothing, all four totals show 0.
        tbl = DirectCast(Me.Grid.DataSource, DataTable)
        If Not tbl Is Nothing Then

            For Each drow In tbl.Rows
                vEntregadoT = vEntregadoT + drow.Item("EntrgdT")
                vEntregadoB = vEntregadoB + drow.Item("EntrgdB")
                vMaxT = vMaxT + drow.Item("MaxT")
                vMaxB = vMaxB + drow.Item("MaxB")
            Next
        End If

        fwiEntregadoT.Text = vEntregadoT
        fwiEntregadoB.Text = vEntregadoB
        fwiMaxT.Text = vMaxT
        fwiMaxB.Text = vMaxB

    End Sub

    Private Sub BdgCIEntregado_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim objParams As New Business.Bodega.BdgParametro
        mstrIDMercado = objParams.Mercado
        ' Starts the vintage filter at the latest vintage returned by BdgVendimia.UltimaVendimia.
        fwiVendimia.Value = ExpertisApp.ExecuteTask(Of Object, Integer)(AddressOf Business.Bodega.BdgVendimia.UltimaVendimia, New Object)
        ' Botones de dirección directa entre formularios
        Me.Grid.Actions.Add("Ver Cartillista", AddressOf Me.VerCartillista)

        'Llenamos la combo de Cartillistas
        Me.CmbTipoCartillista.DataSource = New EnumData("bdgTipoCartillista")

        'Llamada que carga todos los enumerados
        Me.LoadEnums()

    End Sub

    Private Sub BdgCIEntregado_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        ' All four filters are added on every query, using the current control values.
        e.Filter.Add("IDProveedor", FilterOperator.Equal, fwiIDProveedor.Text, FilterType.String)
        e.Filter.Add("IDCartillista", FilterOperator.Equal, FwiIDCartillista.Text, FilterType.String)
        e.Filter.Add("Vendimia", FilterOperator.Equal, fwiVendimia.Value, FilterType.Numeric)
        e.Filter.Add("TipoCartillista", FilterOperator.Equal, CmbTipoCartillista.Value, FilterType.Numeric)
    End Sub

    Private Sub BdgCIEntregado_QueryExecuted(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles Me.QueryExecuted
        ' Recomputed after each query, so the totals match the rows just loaded.
        Sumar()
    End Sub

    Private Sub fwiIDProveedor_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles fwiIDProveedor.SetPredefinedFilter
        ' Len returns the length, and any non-zero length counts as True, so an empty market ID
        ' adds no filter.
        If Len(mstrIDMercado) Then
            e.Filter.Add("IdMercado", FilterOperator.Equal, mstrIDMercado, FilterType.String)
        End If
    End Sub

    ''' <summary>
    ''' Opens BdgCartillista filtered to the selected row's IDCartillista, and shows any error in a
    ''' message box.
    ''' </summary>
    Private Sub VerCartillista()
        Dim strRef As String
        Try
            ' Cargamos la referencia
            strRef = Grid.Value("IDCartillista")
            ' Ejecutamos el formulario
            ExpertisApp.OpenForm("BdgCartillista", New StringFilterItem("IDCartillista", Engine.FilterOperator.Equal, strRef), Nothing, Nothing)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
