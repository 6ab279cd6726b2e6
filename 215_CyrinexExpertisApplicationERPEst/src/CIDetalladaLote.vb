' Runs a filtered query over detailed delivery-note lines with their lots, reading from one of two
' views depending on which currency option is checked. After each query it totals the served
' quantity and the amount shown in the grid, and when a report is built it copies the filter
' values into report formulas. On load the defaults are set before any parameters passed in, and
' those parameters may run the query at once. Grid row actions open the supplier, article or
' delivery-note form for the current row. Option Compare Text makes string comparisons in this
' file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum


Public Class CIDetalladaLote
    Inherits Engine.UI.CIMnto

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "Detallada"

    ''' -----------------------------------------------------------------------------
    '''<summary>
    ''' Formatea los pies de página del Reporte
    ''' </summary>
    '''<param name="sender"></param>
    '''<param name="e"></param>
    ''' -----------------------------------------------------------------------------
    Private Sub CIDetallada_SetReportDesignObjects(ByVal sender As Object, ByVal e As Engine.UI.ReportDesignObjectsEventArgs) Handles MyBase.SetReportDesignObjects
        Dim oMoneda As New Moneda
        Try
            ' Each formula is filled only when its control has text, so an unused filter leaves
            ' its report formula as the report defines it.
            If fwiProveedor.TextLength > 0 Then
                e.Formulas("Proveedor").Text = fwiProveedor.Text
            End If
            If fwiArticulo.TextLength > 0 Then
                e.Formulas("ArticuloDesde").Text = fwiArticulo.Text
            End If
            If FwiFamilia.TextLength > 0 Then
                e.Formulas("Familia").Text = FwiFamilia.Text
            End If
            If fwiTipo.TextLength > 0 Then
                e.Formulas("Tipo").Text = fwiTipo.Text
            End If
            ' Dates are tested on the inner text box rather than the value, which is why clearing
            ' the filter empties both.
            If fwiFechaDesde.TextBox.TextLength > 0 Then
                e.Formulas("F.Desde").Text = CDate(fwiFechaDesde.Value)
            End If
            If fwiFechaHasta.TextBox.TextLength > 0 Then
                e.Formulas("F.Hasta").Text = CDate(fwiFechaHasta.Value)
            End If
            If fwiAlbaranDesde.TextLength > 0 Then
                e.Formulas("AlbaranDesde").Text = fwiAlbaranDesde.Text
            End If
            If fwiAlbaranHasta.TextLength > 0 Then
                e.Formulas("AlbaranHasta").Text = fwiAlbaranHasta.Text
            End If
            ' The currency caption comes from the same A/B choice that picks the view in the query
            ' handler, so the report labels match the amounts shown.
            If fwiMonedaA.Checked Then
                e.Formulas("Moneda").Text = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, Date.MinValue).Texto
            Else
                e.Formulas("Moneda").Text = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaB, Date.MinValue).Texto
            End If
            ' NoDefined stands for "any company group", so nothing is printed for it.
            If cmbEmpresaGrupo.Value <> enumBoolean.NoDefined Then
                e.Formulas("EmpresaGrupo").Text = cmbEmpresaGrupo.Text
            End If
            If FwiIDPedido.TextLength > 0 Then
                e.Formulas("Pedido").Text = FwiIDPedido.Text
            End If
            If FwiIDObra.TextLength > 0 Then
                e.Formulas("Obra").Text = FwiIDObra.Text
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    '''<summary>
    ''' Prueba para hacer la presentación previa del Crystal Reports
    ''' </summary>
    '''<param name="sender"></param>
    '''<param name="e"></param>
    ''' -----------------------------------------------------------------------------
    Private Sub CIDetallada_SetReportOptions(ByVal sender As Object, _
                                             ByVal e As Engine.UI.ReportExportOptionsEventArgs) _
                                Handles MyBase.SetReportExportOptions
        ' Asks the user for the export options instead of exporting with preset ones.
        e.Options.PromptUser = True
    End Sub


    ''' -----------------------------------------------------------------------------
    '''<summary>
    '''  Carga los valores y enums
    ''' </summary>
    '''<param name="sender"></param>
    '''<param name="e"></param>
    ''' -----------------------------------------------------------------------------
    Private Sub CIDetallada_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The defaults (currency A, combos at NoDefined) are set before LoadParams, so a query it
        ' starts already sees them.
        LoadValores()
        LoadEnums()
        LoadParams()
        LoadGridActions()
    End Sub

    ''' -----------------------------------------------------------------------------
    '''<summary>
    ''' Validación de los criterios de filtro.
    '''   Fecha desde no puede ser mayor que fecha hasta
    ''' </summary>
    '''<param name="sender"></param>
    '''<param name="e"></param>
    ''' -----------------------------------------------------------------------------
    Private Sub CIDetallada_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        Try
            ' Both the form view and the grid view are switched together, so the data and the grid
            ' columns come from the same currency view.
            If fwiMonedaA.Checked = True Then
                Me.ViewName = "VFrmEstadisticaACDetalladaLoteA"
                Me.Grid.ViewName = "VFrmEstadisticaACDetalladaLoteA"
            Else
                Me.ViewName = "VFrmEstadisticaACDetalladaLoteB"
                Me.Grid.ViewName = "VFrmEstadisticaACDetalladaLoteB"
            End If

            'Controlar fechas desde y hasta
            If Not fwiFechaDesde.IsNullDate And Not fwiFechaHasta.IsNullDate Then
                ' For example, from 10/05 to 01/05 shows message 1074 and cancels before any
                ' filter is added.
                If fwiFechaDesde.Value > fwiFechaHasta.Value Then
                    ExpertisApp.GenerateMessage("Mensaje 1074 - La Fecha Hasta no puede ser más pequeña que la Fecha Desde.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                    Exit Sub
                End If
            End If

            e.Filter.Add("IDAlbaran", FilterOperator.GreaterThanOrEqual, fwiAlbaranDesde.Value, FilterType.Numeric)
            e.Filter.Add("IDAlbaran", FilterOperator.LessThanOrEqual, fwiAlbaranHasta.Value, FilterType.Numeric)
            e.Filter.Add("IDPedido", FilterOperator.Equal, FwiIDPedido.Value, FilterType.Numeric)
            e.Filter.Add("IdArticulo", FilterOperator.Equal, fwiArticulo.Text, FilterType.String)
            e.Filter.Add("IdProveedor", FilterOperator.Equal, fwiProveedor.Text, FilterType.String)
            e.Filter.Add("IDObra", FilterOperator.Equal, FwiIDObra.Value, FilterType.Numeric)
            e.Filter.Add("IdFamilia", FilterOperator.Equal, FwiFamilia.Text, FilterType.String)
            e.Filter.Add("IdTipo", FilterOperator.Equal, fwiTipo.Text, FilterType.String)
            e.Filter.Add("Lote", FilterOperator.Equal, FwiNSerie.Text, FilterType.String)
            e.Filter.Add("FechaAlbaran", FilterOperator.GreaterThanOrEqual, fwiFechaDesde.Value, FilterType.Date)
            e.Filter.Add("FechaAlbaran", FilterOperator.LessThanOrEqual, fwiFechaHasta.Value, FilterType.Date)
            ' The company group is filtered only for an explicit True or False choice.
            If Me.cmbEmpresaGrupo.Value <> enumBoolean.NoDefined Then
                e.Filter.Add("EmpresaGrupo", FilterOperator.Equal, Me.cmbEmpresaGrupo.Value, FilterType.Numeric)
            End If
            ' True adds the IsNullFilterItem on Lote with False as its second argument, False adds
            ' it with the single argument, and NoDefined adds no lot-presence filter.
            If cmbLote.Value = enumBoolean.True Then
                e.Filter.Add(New IsNullFilterItem("Lote", False))
            ElseIf cmbLote.Value = enumBoolean.False Then
                e.Filter.Add(New IsNullFilterItem("Lote"))
            End If
            e.Filter.Add("Lote", FilterOperator.Equal, txtLote.Text)
        Catch ex As Exception
            ' Any failure while building the filter cancels the query, so no half-built filter is
            ' run.
            e.Cancel = True
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' -----------------------------------------------------------------------------
    '''<summary>
    ''' Calcula el importe total de las líneas de documento seleccionados.
    ''' </summary>
    '''<param name="sender"></param>
    '''<param name="e"></param>
    ''' -----------------------------------------------------------------------------
    Private Sub CIDetallada_QueryExecuted(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutedEventArgs) Handles MyBase.QueryExecuted
        ' Totals are recomputed from the new grid data after every query.
        CalcularImportes()
    End Sub

    ''' -----------------------------------------------------------------------------
    '''<summary>
    ''' Inicializa enumeraciones
    ''' </summary>
    '''<param name="sender"></param>
    '''<param name="e"></param>
    ''' -----------------------------------------------------------------------------
    Private Sub CIDetallada_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        ' Resets the combo and currency choice that the clear itself does not restore, so the next
        ' query uses view A and no group filter.
        cmbEmpresaGrupo.Value = enumBoolean.NoDefined
        fwiMonedaA.Checked = True
        FwiIDPedido.Value = Nothing
        ' Both text box and value are cleared because the report code tests the text box while the
        ' query filter uses the value.
        fwiFechaDesde.TextBox.Clear()
        fwiFechaDesde.Value = Nothing
        fwiFechaHasta.TextBox.Clear()
        fwiFechaHasta.Value = Nothing
    End Sub


    Private Sub LoadParams()
        ' Params is the hashtable handed in by the opening form; without it the form waits for the
        ' user to run the query.
        If Not Params Is Nothing Then
            Dim OhTb As Hashtable = Params
            Dim bExecute As Boolean
            If OhTb.ContainsKey("IDArticulo") Then
                ' The article gets both Text and Value because the query filter and the report
                ' read its Text.
                fwiArticulo.Text = OhTb("IDArticulo")
                fwiArticulo.Value = OhTb("IDArticulo")
                bExecute = True
            End If
            If OhTb.ContainsKey("IDProveedor") Then
                fwiProveedor.Value = OhTb("IDProveedor")
                bExecute = True
            End If
            ' The query runs automatically if either key was present, for example when only
            ' IDProveedor is passed.
            If bExecute Then
                Execute()
            End If
        End If
    End Sub

#End Region

#Region "Métodos Privados"

    ''' -----------------------------------------------------------------------------
    '''<summary>
    ''' Calcula los importes de las líneas de documento conforme se han filtrado
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub CalcularImportes()
        Dim oMoneda As New Moneda
        Dim f As DataRow
        Dim nCantidadServida As Double
        Dim nImporte As Double
        Dim nIDLineaAlbaran As Integer = 0
        Dim dt As DataTable
        dt = Me.Grid.DataSource
        ' Sorting by IDLineaAlbaran keeps the rows of one delivery-note line next to each other,
        ' which the quantity check below depends on.
        For Each f In dt.Select(String.Empty, "IDLineaAlbaran")
            ' The amount is summed over every row, lot rows included.
            nImporte += f("Importe")
            If nIDLineaAlbaran <> f("IDLineaAlbaran") Then
                nCantidadServida += f("QServida")
                nIDLineaAlbaran = f("IDLineaAlbaran")
            End If
        Next
        ' The quantity total is shown unrounded; only the amount is rounded below.
        Me.FwiTotalCantidad.Value = nCantidadServida
        If fwiMonedaA.Checked Then
            ' The amount is rounded to the number of amount decimals of the currency the view was
            ' chosen for.
            Me.FwiTotalImporte.Value = Engine.[Global].xRound(nImporte, ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, Date.MinValue).NDecimalesImporte)
        Else
            Me.FwiTotalImporte.Value = Engine.[Global].xRound(nImporte, ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaB, Date.MinValue).NDecimalesImporte)
        End If
    End Sub
#End Region

#Region "Óvenes Controles"

    ''' -----------------------------------------------------------------------------
    '''<summary>
    ''' Establece valores iniciales
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub LoadValores()
        Me.fwiMonedaA.Checked = True
    End Sub
    Private Sub LoadEnums()
        ' Both combos list the enumBoolean values and start at NoDefined, which the query handler
        ' reads as "no filter".
        Me.cmbEmpresaGrupo.DataSource = New EnumData("enumBoolean")
        Me.cmbEmpresaGrupo.Value = enumBoolean.NoDefined
        Me.cmbLote.DataSource = New EnumData("enumboolean")
        Me.cmbLote.Value = enumBoolean.NoDefined
    End Sub

    ''' -----------------------------------------------------------------------------
    '''<summary>
    ''' Crea los menús contextuales por celda
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Private Sub LoadGridActions()
        ' These actions appear in the grid's context menu and act on the row the user is on.
        Grid.Actions.Add("Abrir Proveedor", AddressOf AccionAbrirProveedor)
        Grid.Actions.Add("Abrir Artículo", AddressOf AccionAbrirArticulo)
        Grid.Actions.Add("Abrir Albaran", AddressOf AccionAbrirAlbaran)
    End Sub

    Private Sub AccionAbrirProveedor()
        ' Any open supplier form is closed first so that it reopens filtered on the current row's
        ' supplier.
        If ExpertisApp.IsFormOpen("MPROV") Then ExpertisApp.CloseForm("MPROV")
        ExpertisApp.OpenForm("MPROV", New FilterItem("IDProveedor", FilterOperator.Equal, Grid.GetValue("IDProveedor")), Nothing, Nothing)
    End Sub

    Private Sub AccionAbrirArticulo()
        ' Closes any open article form so that it reopens filtered on the current row's article.
        If ExpertisApp.IsFormOpen("MARTICULO") Then ExpertisApp.CloseForm("MARTICULO")
        ExpertisApp.OpenForm("MARTICULO", New FilterItem("IDArticulo", FilterOperator.Equal, Grid.GetValue("IDArticulo")), Nothing, Nothing)
    End Sub

    Private Sub AccionAbrirAlbaran()
        ' Closes any open delivery-note form so that it reopens filtered on the current row's
        ' note.
        If ExpertisApp.IsFormOpen("MALBC") Then ExpertisApp.CloseForm("MALBC")
        ExpertisApp.OpenForm("MALBC", New FilterItem("IDAlbaran", FilterOperator.Equal, Grid.GetValue("IDAlbaran")), Nothing, Nothing)
    End Sub
    Private Sub FwiFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) _
    Handles FwiFamilia.SetPredefinedFilter
        Try
            ' When a type is entered, the family search lists only the families of that type.
            If fwiTipo.TextLength > 0 Then e.Filter.Add(New StringFilterItem("IDTipo", FilterOperator.Equal, fwiTipo.Text))
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
#End Region

End Class
