' A query form over delivery-note line statistics. It filters rows by supplier, item, family,
' type, lot, order, work, delivery-note range, date range and group company, totals the returned
' quantities and amounts, and passes the filter values to the printed report. The currency toggle
' drives three things: which of two views is queried, which currency's decimals round the amount
' total, and which currency text the report shows. On load it sets defaults, fills the
' group-company combo, applies any caller parameters (possibly running the query at once), and
' registers grid actions that open related maintenance forms.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class CIDetallada

#Region " Construcción de la clase "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

#Region " Eventos de la clase "
    ''' <summary>
    ''' Copies each filter that has text into the report formula of the same meaning, so a printed
    ''' report states the criteria it was run with; empty fields leave their formula untouched.
    ''' </summary>
    Private Sub CIDetallada_SetReportDesignObjects(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportDesignObjectsEventArgs) Handles Me.SetReportDesignObjects
        Dim oMoneda As Cyrinex.Expertis.Business.General.Moneda = New Cyrinex.Expertis.Business.General.Moneda
        Try
            If fwiProveedor.TextLength > 0 Then e.Formulas.Item("Proveedor").Text = fwiProveedor.Text
            If fwiArticulo.TextLength > 0 Then e.Formulas.Item("ArticuloDesde").Text = fwiArticulo.Text
            If FwiFamilia.TextLength > 0 Then e.Formulas.Item("Familia").Text = FwiFamilia.Text
            If fwiTipo.TextLength > 0 Then e.Formulas.Item("Tipo").Text = fwiTipo.Text
            ' Dates are tested by the inner TextBox length, not by Value, and the Date from CDate
            ' is then assigned to a Text property, so it is shown in string form.
            If fwiFechaDesde.TextBox.TextLength > 0 Then e.Formulas.Item("F.Desde").Text = CDate(fwiFechaDesde.Value)
            If fwiFechaHasta.TextBox.TextLength > 0 Then e.Formulas.Item("F.Hasta").Text = CDate(fwiFechaHasta.Value)
            If fwiAlbaranDesde.TextLength > 0 Then e.Formulas.Item("AlbaranDesde").Text = fwiAlbaranDesde.Text
            If fwiAlbaranHasta.TextLength > 0 Then e.Formulas.Item("AlbaranHasta").Text = fwiAlbaranHasta.Text
            ' Unlike the other formulas, Moneda is always written, taking the Texto of currency A
            ' or B according to the same toggle that chose the view.
            If fwiMonedaA.Checked Then
                e.Formulas.Item("Moneda").Text = ExecuteTask(Of Date, Cyrinex.Expertis.Business.General.MonedaInfo) _
                   (AddressOf oMoneda.MonedaA, Nothing).Texto
            Else
                e.Formulas.Item("Moneda").Text = ExecuteTask(Of Date, Cyrinex.Expertis.Business.General.MonedaInfo) _
                   (AddressOf oMoneda.MonedaB, Nothing).Texto
            End If

            ' NONE is the "no choice" entry loaded by LoadEnums, so the report only names a group
            ' company when the user picked one.
            If cmbEmpresaGrupo.Value <> Business.BusinessEnum.enumBoolean.NONE Then
                e.Formulas.Item("EmpresaGrupo").Text = cmbEmpresaGrupo.Text
            End If
            If FwiIDPedido.TextLength > 0 Then e.Formulas.Item("Pedido").Text = FwiIDPedido.Text
            If FwiIDObra.TextLength > 0 Then e.Formulas.Item("Obra").Text = FwiIDObra.Text
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub 'SetReportDesignObjects

    Private Sub CIDetallada_SetReportOptions(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportExportOptionsEventArgs) Handles Me.SetReportExportOptions
        ' Makes the export ask the user for its options rather than exporting silently.
        e.Options.PromptUser = True
    End Sub 'SetReportOptions

    ''' <summary>
    ''' LoadValores and LoadEnums must run before LoadParams, because LoadParams may call Execute,
    ''' and the query then reads the currency toggle and the group-company combo.
    ''' </summary>
    Private Sub CIDetallada_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadValores()
        LoadEnums()
        LoadParams()
        LoadGridActions()
    End Sub

    ''' <summary>
    ''' Runs before every query. It points both the form and the grid at the A or B view, rejects an
    ''' inverted date range, and then builds the filter; any exception cancels the query.
    ''' </summary>
    Private Sub CIDetallada_QueryExecuting(ByVal sender As Object, _
                                           ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) _
           Handles Me.QueryExecuting
        Try
            'Comprobamos si el usuario ha filtrado por moneda A ó B
            'Modificamos dinámicamente la vista en función de ello
            If fwiMonedaA.Checked = True Then
                Me.ViewName = "VFrmEstadisticaACDetalladaA"
                Grid.ViewName = "VFrmEstadisticaACDetalladaA"
            Else
                Me.ViewName = "VFrmEstadisticaACDetalladaB"
                Grid.ViewName = "VFrmEstadisticaACDetalladaB"
            End If
            'Validamos las fechas
            If fwiFechaDesde.IsNullDate = False And fwiFechaHasta.IsNullDate = False Then
                If fwiFechaDesde.Value > _
                   fwiFechaHasta.Value Then
                    Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage( _
                       "Mensaje 1074 - La Fecha Hasta no puede ser más pequeña que la Fecha Desde.", _
                       MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            ' Delivery-note numbers are compared with FilterType.String, so the range is ordered
            ' as text, not by numeric value.
            e.Filter.Add("NAlbaran", Cyrinex.Expertis.Engine.FilterOperator.MoreThanOrEqual, _
                         fwiAlbaranDesde.Text, Cyrinex.Expertis.Engine.FilterType.String)
            e.Filter.Add("NAlbaran", Cyrinex.Expertis.Engine.FilterOperator.LessThanOrEqual, _
                         fwiAlbaranHasta.Text, Cyrinex.Expertis.Engine.FilterType.String)
            e.Filter.Add("IDPedido", Cyrinex.Expertis.Engine.FilterOperator.Equal, _
                         FwiIDPedido.Value, Cyrinex.Expertis.Engine.FilterType.Numeric)
            e.Filter.Add("IdArticulo", Cyrinex.Expertis.Engine.FilterOperator.Equal, _
                         fwiArticulo.Text, Cyrinex.Expertis.Engine.FilterType.String)
            e.Filter.Add("IdProveedor", Cyrinex.Expertis.Engine.FilterOperator.Equal, _
                         fwiProveedor.Text, Cyrinex.Expertis.Engine.FilterType.String)
            e.Filter.Add("IDObra", Cyrinex.Expertis.Engine.FilterOperator.Equal, _
                         FwiIDObra.Value, Cyrinex.Expertis.Engine.FilterType.Numeric)
            e.Filter.Add("IdFamilia", Cyrinex.Expertis.Engine.FilterOperator.Equal, _
                         FwiFamilia.Text, Cyrinex.Expertis.Engine.FilterType.String)
            e.Filter.Add("IdTipo", Cyrinex.Expertis.Engine.FilterOperator.Equal, _
                         fwiTipo.Text, Cyrinex.Expertis.Engine.FilterType.String)
            e.Filter.Add("Lote", Cyrinex.Expertis.Engine.FilterOperator.Equal, _
                         FwiNSerie.Text, Cyrinex.Expertis.Engine.FilterType.String)
            e.Filter.Add("FechaAlbaran", Cyrinex.Expertis.Engine.FilterOperator.MoreThanOrEqual, _
                         fwiFechaDesde.Value, Cyrinex.Expertis.Engine.FilterType.Date)
            e.Filter.Add("FechaAlbaran", Cyrinex.Expertis.Engine.FilterOperator.LessThanOrEqual, _
                         fwiFechaHasta.Value, Cyrinex.Expertis.Engine.FilterType.Date)
            ' The group-company filter is skipped for NONE, so an untouched combo returns rows of
            ' every group company.
            If cmbEmpresaGrupo.Value <> Business.BusinessEnum.enumBoolean.NONE Then
                e.Filter.Add("EmpresaGrupo", Cyrinex.Expertis.Engine.FilterOperator.Equal, _
                                                             cmbEmpresaGrupo.Value, Cyrinex.Expertis.Engine.FilterType.Numeric)
            End If

        Catch ex As Exception
            e.Cancel = True
            MessageBox.Show(ex.Message)
        End Try
    End Sub 'QueryExecuting

    ''' <summary>
    ''' Totals are recomputed after every query, so the total fields always match what the grid now
    ''' shows.
    ''' </summary>
    Private Sub CIDetallada_QueryExecuted(ByVal sender As Object, _
                                          ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) _
       Handles Me.QueryExecuted
        CalcularImportes()
    End Sub 'QueryExecuted

    ''' <summary>
    ''' Restores the defaults set on load: currency A, NONE for group company, and empty order and
    ''' dates. Each date control has both its TextBox and its Value cleared, because the report
    ''' handler tests the TextBox and the query handler uses Value.
    ''' </summary>
    Private Sub CIDetallada_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        cmbEmpresaGrupo.Value = Business.BusinessEnum.enumBoolean.NONE
        fwiMonedaA.Checked = True
        FwiIDPedido.Value = Nothing
        fwiFechaDesde.TextBox.Clear()
        fwiFechaDesde.Value = Nothing
        fwiFechaHasta.TextBox.Clear()
        fwiFechaHasta.Value = Nothing
    End Sub 'FilterCleared
#End Region

#Region " Métodos privados "
    ''' <summary>
    ''' Lets a caller open the form already filtered. IDArticulo sets both Text and Value, while
    ''' IDProveedor sets only Value.
    ''' </summary>
    Private Sub LoadParams()
        If Not Params Is Nothing Then
            Dim pParams As Hashtable = Params
            Dim Ejecutar As Boolean
            If pParams.ContainsKey("IDArticulo") Then
                fwiArticulo.Text = pParams("IDArticulo")
                fwiArticulo.Value = pParams("IDArticulo")
                Ejecutar = True
            End If
            If pParams.ContainsKey("IDProveedor") Then
                fwiProveedor.Value = pParams("IDProveedor")
                Ejecutar = True
            End If
            ' The query runs automatically only if at least one recognised key was passed;
            ' otherwise the user must start it.
            If Ejecutar = True Then Execute()
        End If
    End Sub
    ''' <summary>
    ''' Sums QServida and Importe over every row of the grid's DataTable. The quantity total is kept
    ''' unrounded, and only the amount total is rounded.
    ''' </summary>
    Private Sub CalcularImportes()
        Dim oMoneda As Cyrinex.Expertis.Business.General.Moneda = New Cyrinex.Expertis.Business.General.Moneda
        Dim udtTotalCantidad As Double
        Dim udtTotalImporte As Double
        Dim dtCalcBases As DataTable = CType(Grid.DataSource, DataTable)
        'Recorremos las lineas del doc
        For Each dr As DataRow In dtCalcBases.Select
            ' Example: two rows with QServida 2 and 3 and Importe 10.111 and 5.5 give 5 and
            ' 15.611; with 2 amount decimals, 15.611 becomes 15.61.
            udtTotalCantidad += dr("QServida")
            udtTotalImporte += dr("Importe")
        Next

        FwiTotalCantidad.Value = udtTotalCantidad
        ' The number of decimals comes from the same currency (A or B) whose view filled the grid,
        ' so the amounts are rounded in their own currency.
        If fwiMonedaA.Checked = True Then
            FwiTotalImporte.Value = _
               xRound(udtTotalImporte, ExecuteTask(Of Date, Cyrinex.Expertis.Business.General.MonedaInfo) _
                  (AddressOf oMoneda.MonedaA, Nothing).NDecimalesImporte)
        Else
            FwiTotalImporte.Value = _
               xRound(udtTotalImporte, ExecuteTask(Of Date, Cyrinex.Expertis.Business.General.MonedaInfo) _
                  (AddressOf oMoneda.MonedaB, Nothing).NDecimalesImporte)
        End If

    End Sub

    Private Sub LoadValores()
        fwiMonedaA.Checked = True
    End Sub
    Private Sub LoadEnums()
        ' Cargamos los enums
        cmbEmpresaGrupo.DataSource = New EnumData("enumBoolean")
        ' Sets NONE after binding, so the query and the report add no group-company condition
        ' until the user chooses one.
        cmbEmpresaGrupo.Value = Business.BusinessEnum.enumBoolean.NONE
    End Sub

    ''' <summary>
    ''' Each action works on the grid's current row, reading its ID column through Grid.GetValue.
    ''' </summary>
    Private Sub LoadGridActions()
        Grid.Actions.Add("Abrir Proveedor", AddressOf AccionAbrirProveedor)
        Grid.Actions.Add("Abrir Artículo", AddressOf AccionAbrirArticulo)
        Grid.Actions.Add("Abrir Albaran", AddressOf AccionAbrirAlbaran)
    End Sub
    ''' <summary>
    ''' An already open supplier form is closed first, so the reopened form is filtered to the
    ''' current row's supplier rather than keeping its old filter.
    ''' </summary>
    Private Sub AccionAbrirProveedor()
        If ExpertisApp.IsFormOpen("MPROV") Then
            ExpertisApp.CloseForm("MPROV")
        End If

        ExpertisApp.OpenForm("MPROV", _
                             New Cyrinex.Expertis.Engine.FilterItem("IDProveedor", _
                                                                     Cyrinex.Expertis.Engine.FilterOperator. _
                                                                        Equal, Grid.GetValue("IDProveedor")), Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Same close-then-open pattern as the supplier action, filtered by the current row's
    ''' IDArticulo.
    ''' </summary>
    Private Sub AccionAbrirArticulo()
        If ExpertisApp.IsFormOpen("MARTICULO") Then
            ExpertisApp.CloseForm("MARTICULO")
        End If

        ExpertisApp.OpenForm("MARTICULO", _
                             New Cyrinex.Expertis.Engine.FilterItem("IDArticulo", _
                                                                     Cyrinex.Expertis.Engine.FilterOperator. _
                                                                        Equal, Grid.GetValue("IDArticulo")), Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Same close-then-open pattern, opening the delivery note whose IDAlbaran is in the current
    ''' row.
    ''' </summary>
    Private Sub AccionAbrirAlbaran()
        If ExpertisApp.IsFormOpen("MALBC") Then
            ExpertisApp.CloseForm("MALBC")
        End If

        ExpertisApp.OpenForm("MALBC", _
                             New Cyrinex.Expertis.Engine.FilterItem("IDAlbaran", _
                                                                     Cyrinex.Expertis.Engine.FilterOperator. _
                                                                        Equal, Grid.GetValue("IDAlbaran")), Nothing, Nothing)
    End Sub

    'Establecemos el valor del tipo de articulo de busqueda ayuda
#End Region

    ''' <summary>
    ''' When a type is already chosen, the family search help lists only families of that type; with
    ''' no type, families are not restricted.
    ''' </summary>
    Private Sub FwiFamilia_SetPredefinedFilter(ByVal sender As Object, _
                                            ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) _
       Handles FwiFamilia.SetPredefinedFilter
        Try
            If fwiTipo.TextLength > 0 Then
                e.Filter.Add(New Cyrinex.Expertis.Engine.StringFilterItem("IDTipo", _
                                                                           Cyrinex.Expertis.Engine.FilterOperator. _
                                                                              Equal, fwiTipo.Text))
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class 'CIDetallada
