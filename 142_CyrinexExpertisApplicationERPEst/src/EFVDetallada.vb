' Runs a detailed sales-invoice statistics query and shows totals for the rows it returns. Load
' sets the defaults, registers the grid row actions and may run the query at once from incoming
' parameters. On each query, QueryExecuting checks that enough criteria are given and picks the
' view from the currency option and the kit checkbox. It then turns the input controls into filter
' items, and QueryExecuted sums the loaded rows. The report handler copies the same criteria into
' report formulas. The fwiMonedaA option is shared state: it decides the view, the printed
' currency name and the number of decimals for the total amount. With Option Compare Text, string
' comparisons made with = and <> in this file ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class EFVDetallada

    ' Entidad a la que hace referencia este Formulario
    Private Const FwEntidad As String = "FacturaVentaCabecera"
    ''' <summary>
    ''' Set to True only while Load assigns the initial currency option and group-company value, and
    ''' set back to False right after.
    ''' </summary>
    Private mblnInitProperties As Boolean

#Region " Actions "

    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
    End Sub

    ''' <summary>
    ''' Copies each filled-in criterion into the report formula of the same meaning, so the printed
    ''' report shows the filter used. Formulas for empty fields are left as the report defines them.
    ''' </summary>
    Private Sub EFVDetallada_SetReportDesignObjects(ByVal sender As Object, ByVal e As ReportDesignObjectsEventArgs) _
        Handles MyBase.SetReportDesignObjects

        Dim objMoneda As New Cyrinex.Expertis.Business.General.Moneda

        Try
            If Me.fwiCliente.TextLength > 0 Then
                e.Formulas.Item("Cliente").Text = Me.fwiCliente.Text
            End If

            If Me.fwiGrupoCliente.TextLength > 0 Then
                e.Formulas.Item("GrupoCliente").Text = Me.fwiGrupoCliente.Text
            End If

            If Me.fwiArticulo.TextLength > 0 Then
                e.Formulas.Item("ArticuloDesde").Text = Me.fwiArticulo.Text
            End If

            If Me.FwiFamilia.TextLength > 0 Then
                e.Formulas.Item("Familia").Text = Me.FwiFamilia.Text
            End If

            If Me.fwiTipo.TextLength > 0 Then
                e.Formulas.Item("Tipo").Text = Me.fwiTipo.Text
            End If

            ' Date inputs are tested through their inner TextBox. The value is converted to Date
            ' and back to text, so the formula gets the system date format rather than the text as
            ' typed.
            If Me.fwiFechaDesde.TextBox.TextLength > 0 Then
                e.Formulas.Item("F.Desde").Text = CStr(CType(Me.fwiFechaDesde.Value, Date))
            End If

            If Me.fwiFechaHasta.TextBox.TextLength > 0 Then
                e.Formulas.Item("F.Hasta").Text = CStr(CType(Me.fwiFechaHasta.Value, Date))
            End If

            If Me.fwiFacturaDesde.TextLength > 0 Then
                e.Formulas.Item("FacturaDesde").Text = Me.fwiFacturaDesde.Text
            End If

            If Me.fwiFacturaHasta.TextLength > 0 Then
                e.Formulas.Item("FacturaHasta").Text = Me.fwiFacturaHasta.Text
            End If

            ' The currency formula is always set. MonedaA or MonedaB is run through ExecuteTask
            ' with Date.MinValue as its argument, and the Texto of the returned info is printed.
            If fwiMonedaA.Checked = True Then
                e.Formulas.Item("Moneda").Text = ExpertisApp.ExecuteTask(Of Date, Cyrinex.Expertis.Business.General.MonedaInfo)( _
                        AddressOf Cyrinex.Expertis.Business.General.Moneda.MonedaA, Date.MinValue).Texto
            Else
                e.Formulas.Item("Moneda").Text = ExpertisApp.ExecuteTask(Of Date, Cyrinex.Expertis.Business.General.MonedaInfo)( _
                        AddressOf Cyrinex.Expertis.Business.General.Moneda.MonedaB, Date.MinValue).Texto
            End If

            ' enumBoolean.Null is the "no choice" value that Load and FilterCleared set. The
            ' formula is written only for a real yes or no, using the combo's displayed label.
            If Me.cmbEmpresaGrupo.Value <> Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.Null Then
                e.Formulas.Item("EmpresaGrupo").Text = cmbEmpresaGrupo.Text
            End If

            If Me.FwiIDPedido.TextLength > 0 Then
                e.Formulas.Item("Pedido").Text = Me.FwiIDPedido.Text
            End If

            If Me.FwiIDAlbaran.TextLength > 0 Then
                e.Formulas.Item("Albaran").Text = Me.FwiIDAlbaran.Text
            End If

            If Me.FwiIDObra.TextLength > 0 Then
                e.Formulas.Item("Obra").Text = Me.FwiIDObra.Text
            End If

            If Me.FwiCentroDesde.TextLength > 0 Then
                e.Formulas.Item("CGestionD").Text = Me.FwiCentroDesde.Text
            End If

            If Me.FwiCentroHasta.Text <> Nothing Then
                e.Formulas.Item("CGestionH").Text = Me.FwiCentroHasta.Text
            End If

        Catch ex As Exception
            ' An exception stops the remaining assignments. Formulas already set keep their new
            ' text.
            MessageBox.Show(ex.Message)
            Return
        End Try
    End Sub

    ''' <summary>
    ''' With PromptUser set to True, every export asks the user where to write the file.
    ''' </summary>
    Private Sub EFVDetallada_SetReportOptions(ByVal sender As Object, ByVal e As ReportExportOptionsEventArgs) _
        Handles MyBase.SetReportExportOptions
        ' Si se quiere configurar algún aspecto de los objetos de exportación, se hace aquí.
        e.Options.PromptUser = True ' Se pregunta dónde se quiere exportar

    End Sub

    ''' <summary>
    ''' The order matters. Defaults and grid actions are set before LoadParams, because LoadParams
    ''' may run the query right away. The SaaS check runs last and only hides the inputs.
    ''' </summary>
    Private Sub EFVDetallada_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mblnInitProperties = True
        fwiMonedaA.Checked = True
        ' The combo is bound to the enumBoolean list and then set to Null, so no group-company
        ' filter applies until the user picks a value.
        Me.cmbEmpresaGrupo.DataSource = New Cyrinex.Expertis.Engine.UI.EnumData("enumBoolean")
        Me.cmbEmpresaGrupo.Value = Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.Null
        mblnInitProperties = False

        'Cuando se carga el formulario se le añade la acción que se realiza sobre el grid
        Me.Grid.Actions.Add(New Cyrinex.Expertis.Engine.UI.Action("Ver Factura", AddressOf VerFactura))
        Me.Grid.Actions.Add("Ver Cliente", AddressOf VerCliente)
        Me.Grid.Actions.Add("Ver Artículo", AddressOf VerArticulo)

        ' Carga de parámetros
        Me.LoadParams()

        Dim bl As New Cyrinex.Expertis.Business.General.Parametro

        ' When Parametro reports the SaaS mode, the labels and inputs for Obra, EmpresaGrupo,
        ' Albaran and Pedido are hidden. Their values are still read by the query and report
        ' handlers.
        If bl.ExpertisSAAS() Then
            Me.lblFwiIDObra.Visible = False
            Me.FwiIDObra.Visible = False
            Me.lblEmpresaGrupo.Visible = False
            Me.cmbEmpresaGrupo.Visible = False
            Me.lblFwiIDAlbaran.Visible = False
            Me.FwiIDAlbaran.Visible = False
            Me.lblFwiIDPedido.Visible = False
            Me.FwiIDPedido.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Returns False only when every text or value criterion is empty and neither date field holds
    ''' a valid date. Those criteria are the invoice range, order, delivery note, article, customer,
    ''' customer group, centre range, family, type, work and counter. The currency option, the kit
    ''' checkbox and the group-company combo do not count. For example, with only FechaHasta set to
    ''' a valid date the result is True.
    ''' </summary>
    Private Function FiltroEnQueryExecuting() As Boolean

        Dim blnRetorno As Boolean = True
        If ([Global].Length(Me.fwiFacturaDesde.Text) = 0 And [Global].Length(Me.fwiFacturaHasta.Text) = 0) _
AndAlso ([Global].Length(Me.FwiIDPedido.Value) = 0 And [Global].Length(Me.FwiIDAlbaran.Value) = 0) _
AndAlso ([Global].Length(Me.fwiArticulo.Text) = 0 And [Global].Length(Me.fwiCliente.Text) = 0 And [Global].Length(Me.fwiGrupoCliente.Text) = 0) _
AndAlso ([Global].Length(Me.FwiCentroDesde.Text) = 0 And [Global].Length(Me.FwiCentroHasta.Text) = 0) _
AndAlso ([Global].Length(Me.FwiFamilia.Text) = 0 And [Global].Length(Me.fwiTipo.Text) = 0) _
AndAlso ([Global].Length(Me.FwiIDObra.Value) = 0 And [Global].Length(Me.FwiIdContador.Text) = 0) Then

            ' The nested tests reach False only when both date fields are blank or not parseable.
            ' For example, FechaDesde "abc" with FechaHasta empty still blocks the query.
            If Not ([Global].Length(Me.fwiFechaDesde.Text) > 0 AndAlso IsDate(Me.fwiFechaDesde.Text)) Then
                If Not ([Global].Length(Me.fwiFechaHasta.Text) > 0 AndAlso IsDate(Me.fwiFechaHasta.Text)) Then

                    blnRetorno = False
                End If
            End If
        End If

        Return blnRetorno

    End Function

    ''' <summary>
    ''' Setting e.Cancel stops the query. Every exit path that does not reach the filter-building
    ''' step sets it.
    ''' </summary>
    Private Sub EFVDetallada_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        Dim bInformeCorrecto As Boolean = False
        ' No se permite realizar la consulta sin proporcionar ningún criterio en el filtro.
        If Me.ChkFiltrado.Checked = True Then
            bInformeCorrecto = FiltroEnQueryExecuting()
        Else
            bInformeCorrecto = True
        End If

        If bInformeCorrecto = True Then

            Try

                ' Dates are compared only when both fields parse. A single date bounds only one
                ' side of the range.
                If ([Global].Length(Me.fwiFechaDesde.Text) > 0 AndAlso IsDate(Me.fwiFechaDesde.Text)) _
                    And [Global].Length(Me.fwiFechaHasta.Text) > 0 AndAlso IsDate(Me.fwiFechaHasta.Text) Then
                    ' Si trae fechas. Comparo.
                    If CDate(Me.fwiFechaDesde.Text) > CDate(Me.fwiFechaHasta.Text) Then
                        ExpertisApp.GenerateMessage("Mensaje 1074 - La Fecha Hasta no puede ser más pequeña que la Fecha Desde.", _
                                MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                        Exit Sub
                    End If

                End If

                'Control de la columan mostrada en el grid
                If Me.fwiMonedaA.Checked = True Then
                    Me.ViewName = "VFrmEstadisticaFVDetalladaA"
                    Me.Grid.ViewName = "VFrmEstadisticaFVDetalladaA"
                Else
                    Me.ViewName = "VFrmEstadisticaFVDetalladaB"
                    Me.Grid.ViewName = "VFrmEstadisticaFVDetalladaB"
                End If

                'Campos del grid para consulta
                If Me.ChkDetalle.Checked = True AndAlso Me.fwiMonedaA.Checked = True Then
                    Me.ViewName = "vFrmEstadisticaFVDetalladaAKits"
                    Me.Grid.ViewName = "vFrmEstadisticaFVDetalladaAKits"
                End If


                '   Rellenado del Grid con los datos indicados en el filtro.
                ' Factura Cabecera
                e.Filter.Add("NFactura", FilterOperator.GreaterThanOrEqual, _
                            Me.fwiFacturaDesde.Text, FilterType.String)
                ' Invoice numbers are bounded from both sides and compared as text, not as
                ' numbers.
                e.Filter.Add("NFactura", FilterOperator.LessThanOrEqual, _
                            Me.fwiFacturaHasta.Text, FilterType.String)

                'Campo del kit    
                e.Filter.Add("IdPedido", FilterOperator.Equal, Me.FwiIDPedido.Value, FilterType.Numeric)
                ' Order, delivery note and work (below) pass the control's Value as a numeric
                ' filter. The other fields pass the displayed text as a string.
                e.Filter.Add("IdAlbaran", FilterOperator.Equal, Me.FwiIDAlbaran.Value, FilterType.Numeric)

                'Artículo
                e.Filter.Add("IdArticulo", FilterOperator.Equal, Me.fwiArticulo.Text, FilterType.String)

                'Cliente
                e.Filter.Add("IdCliente", FilterOperator.Equal, Me.fwiCliente.Text, FilterType.String)
                e.Filter.Add("IdGrupoCliente", FilterOperator.Equal, Me.fwiGrupoCliente.Text, FilterType.String)

                'Centro Gestión
                e.Filter.Add("IdCentroGestion", FilterOperator.GreaterThanOrEqual, Me.FwiCentroDesde.Text, FilterType.String)
                ' Management centre codes form a text range, with Desde as the lower bound and
                ' Hasta as the upper bound.
                e.Filter.Add("IdCentroGestion", FilterOperator.LessThanOrEqual, Me.FwiCentroHasta.Text, FilterType.String)

                'Familia
                e.Filter.Add("IdFamilia", FilterOperator.Equal, Me.FwiFamilia.Text, FilterType.String)

                'Tipo
                e.Filter.Add("IdTipo", FilterOperator.Equal, Me.fwiTipo.Text, FilterType.String)

                'Obra
                e.Filter.Add("IdObra", FilterOperator.Equal, Me.FwiIDObra.Value, FilterType.Numeric)

                'Entidad Contador
                e.Filter.Add("IdContador", FilterOperator.Equal, Me.FwiIdContador.Text, FilterType.String)

                ' Date bounds are added only when the text parses, so unparseable date text is
                ' dropped from the filter rather than rejected.
                If ([Global].Length(Me.fwiFechaDesde.Text) > 0 AndAlso IsDate(Me.fwiFechaDesde.Text)) Then
                    e.Filter.Add("FechaFactura", FilterOperator.GreaterThanOrEqual, Me.fwiFechaDesde.Text, FilterType.Date)
                End If
                If ([Global].Length(Me.fwiFechaHasta.Text) > 0 AndAlso IsDate(Me.fwiFechaHasta.Text)) Then
                    e.Filter.Add("FechaFactura", FilterOperator.LessThanOrEqual, Me.fwiFechaHasta.Text, FilterType.Date)
                End If

                ' Null means no group-company filter. Otherwise the enum's numeric value is
                ' matched.
                If Me.cmbEmpresaGrupo.Value <> Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.Null Then
                    e.Filter.Add("EmpresaGrupo", FilterOperator.Equal, Me.cmbEmpresaGrupo.Value, FilterType.Numeric)
                End If

            Catch ex As Exception
                ' Any failure while building the filter cancels the query before the message is
                ' shown.
                e.Cancel = True
                MessageBox.Show(ex.Message)
                Return
            End Try
        Else
            ' This is reached when ChkFiltrado is checked and FiltroEnQueryExecuting found no
            ' criterion.
            ExpertisApp.GenerateMessage("Debe seleccionar algún criterio de filtrado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Totals are recomputed from the grid's freshly loaded data after every query.
    ''' </summary>
    Private Sub EFVDetallada_QueryExecuted(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles Me.QueryExecuted
        Me.CalcularImportes()

    End Sub
#End Region

#Region " Graphical actions "

    ''' <summary>
    ''' Restores the same defaults as Load and re-checks ChkFiltrado, so a cleared filter again
    ''' requires some criterion.
    ''' </summary>
    Private Sub EFVDetallada_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        fwiMonedaA.Checked = True
        ChkFiltrado.Checked = True
        Me.cmbEmpresaGrupo.Value = Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.Null
    End Sub

#End Region

#Region " Funciones Auxiliares "

    ''' <summary>
    ''' Holds one currency's decimals for prices and for amounts, plus its description and
    ''' abbreviation.
    ''' </summary>
    Private Structure udtMoneda
        Dim NDecimalesPrec, NDecimalesImp As Long
        Dim DescMoneda As String
        Dim Abr As String
    End Structure

    ''' <summary>
    ''' These are filled by ObtenerMonedas, one for each of the two system currencies.
    ''' </summary>
    Private mudtMonedaA, mudtMonedaB As udtMoneda

    ''' <summary>
    ''' Params must be a Hashtable, otherwise CType throws. Hashtable keys are matched with case, so
    ''' Option Compare Text does not apply and the keys must be exactly "IDArticulo" and
    ''' "IDCliente".
    ''' </summary>
    Private Sub LoadParams()
        If Me.Params IsNot Nothing Then
            Dim ht As Hashtable = CType(Me.Params, Hashtable)
            If ht.ContainsKey("IDArticulo") Then
                ' Carga filtro con artículo procedente de Gestor de Productos
                Me.fwiArticulo.Text = CStr(ht("IDArticulo"))
                ' Both Text and Value are set so that the displayed code and the bound value
                ' agree.
                Me.fwiArticulo.Value = ht("IDArticulo")
            End If
            If ht.ContainsKey("IDCliente") Then
                ' Carga filtro con cliente procedente de un Gestor 
                Me.fwiCliente.Text = CStr(ht("IDCliente"))
                Me.fwiCliente.Value = ht("IDCliente")
            End If
            ' Runs whenever Params is set, even with neither key present. The query still passes
            ' through QueryExecuting and its criteria check.
            Me.Execute()
        End If
    End Sub

    ''' <remarks>
    ''' Obtiene las dos monedas del sistema.
    ''' </remarks>
    Private Sub ObtenerMonedas()
        ' Reads only the first row of each returned table. A Nothing or empty table leaves that
        ' structure's previous values untouched.
        Dim oDT As DataTable
        'BUSQUEDA DE MONEDA
        'Moneda A
        oDT = ExpertisApp.ExecuteTask(Of Object, DataTable)( _
        AddressOf Cyrinex.Expertis.Business.General.Moneda.ObtenerMonedaA, New Object())
        If Not oDT Is Nothing Then
            If oDT.Rows.Count > 0 Then
                With oDT
                    ' CLng needs a numeric value in the decimal columns. Appending String.Empty
                    ' turns a DBNull description or abbreviation into an empty string.
                    mudtMonedaA.NDecimalesPrec = CLng(.Rows(0).Item("NDecimalesPrec"))
                    mudtMonedaA.NDecimalesImp = CLng(.Rows(0).Item("NDecimalesImp"))
                    mudtMonedaA.DescMoneda = .Rows(0).Item("DescMoneda") & String.Empty
                    mudtMonedaA.Abr = .Rows(0).Item("Abreviatura") & String.Empty
                End With
            End If
        End If
        'Moneda B
        oDT = ExpertisApp.ExecuteTask(Of Object, DataTable)( _
                AddressOf Cyrinex.Expertis.Business.General.Moneda.ObtenerMonedaB, New Object())
        If Not oDT Is Nothing Then
            If oDT.Rows.Count > 0 Then
                With oDT
                    mudtMonedaB.NDecimalesPrec = CLng(.Rows(0).Item("NDecimalesPrec"))
                    mudtMonedaB.NDecimalesImp = CLng(.Rows(0).Item("NDecimalesImp"))
                    mudtMonedaB.DescMoneda = .Rows(0).Item("DescMoneda") & String.Empty
                    mudtMonedaB.Abr = .Rows(0).Item("Abreviatura") & String.Empty
                End With
            End If
        End If
    End Sub

    ''' <remarks>
    ''' Mustra los importes de fila en el Grid.
    ''' </remarks>
    Private Sub CalcularImportes()
        ' Adds Cantidad and ImporteTotal over every row of the grid's DataTable. The quantity is
        ' shown unrounded and the amount is rounded to the selected currency's amount decimals.
        ' For example, amounts 10.004 and 5 give 15.004, which a two-decimal currency shows as
        ' 15.00.
        Dim objMoneda As New Cyrinex.Expertis.Business.General.Moneda

        Dim numCanPed As Double
        Dim numImpPed As Double
        Dim ddr As DataRow
        ' The grid's DataSource must be a DataTable for this cast and the loop to work.
        Dim oTable As DataTable = CType(Grid.DataSource, DataTable)
        For Each ddr In oTable.Rows
            numCanPed = numCanPed + ddr("Cantidad")
            numImpPed = numImpPed + ddr("ImporteTotal")

        Next
        Me.FwiTotalCantidad.Value = numCanPed
        ' Decimals come from the same currency option that chose the view, so the total matches
        ' the amount column.
        If fwiMonedaA.Checked = True Then
            Me.FwiTotalImporte.Value = [Global].xRound(numImpPed, ExpertisApp.ExecuteTask(Of Date, Cyrinex.Expertis.Business.General.MonedaInfo)( _
                    AddressOf Cyrinex.Expertis.Business.General.Moneda.MonedaA, Date.MinValue).NDecimalesImporte)
        Else
            Me.FwiTotalImporte.Value = [Global].xRound(numImpPed, ExpertisApp.ExecuteTask(Of Date, Cyrinex.Expertis.Business.General.MonedaInfo)( _
                    AddressOf Cyrinex.Expertis.Business.General.Moneda.MonedaB, Date.MinValue).NDecimalesImporte)
        End If
    End Sub

#End Region

#Region " Acciones grid "

    ''' <summary>
    ''' Reads IdFactura from the current grid row. A failed conversion, such as no current row, is
    ''' reported in a message box and nothing opens.
    ''' </summary>
    Private Sub VerFactura()
        Dim lngIdFactura As Long
        Try
            lngIdFactura = CType(Me.Grid.Value("IdFactura"), Long)
            AccionVerFactura(lngIdFactura)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Return
        End Try
    End Sub

    ''' <summary>
    ''' Opens the customer form filtered on the row's IDCliente, only when that value is not empty.
    ''' </summary>
    Private Sub VerCliente()
        ' Ver Cliente
        'Abre el gestor de clientes y seleciona el IDCliente de la fila sobre la que se ha ejecutado la acción
        If [Global].Length(Me.Grid.GetValue("IDCliente")) > 0 Then
            'Compruaba si el valor del box es mayor que 0
            ExpertisApp.OpenForm("MCLIENTE", New FilterItem("IDCliente", FilterOperator.Equal, Me.Grid.GetValue("IDCliente")), Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Opens the article form filtered on the row's IDArticulo, only when that value is not empty.
    ''' </summary>
    Private Sub VerArticulo()
        ' Ver Artículo
        'Abre el gestor de artículos y seleciona el IDArticulo de la fila sobre la que se ha ejecutado la acción
        If [Global].Length(Me.Grid.GetValue("IDArticulo")) > 0 Then
            'Compruaba si el valor del box es mayor que 0
            ExpertisApp.OpenForm("MARTICULO", New FilterItem("IDArticulo", FilterOperator.Equal, Me.Grid.GetValue("IDArticulo")), Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' The invoice form is filtered with a numeric filter item because IdFactura is a number.
    ''' </summary>
    Private Sub AccionVerFactura(ByVal lngIdFactura As Long)
        ExpertisApp.OpenForm("MFACTV", New NumberFilterItem("IdFactura", FilterOperator.Equal, lngIdFactura), Nothing, Nothing)
    End Sub

#End Region

    ''' <summary>
    ''' Limits the counter search to counters whose Entidad equals FwEntidad.
    ''' </summary>
    Private Sub FwiIdContador_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles FwiIdContador.SetPredefinedFilter
        e.Filter.Add(New Cyrinex.Expertis.Engine.StringFilterItem("Entidad", FilterOperator.Equal, FwEntidad))
    End Sub

    ''' <summary>
    ''' When a type is already chosen, the family search lists only the families of that type.
    ''' </summary>
    Private Sub fwiFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles FwiFamilia.SetPredefinedFilter
        If Me.fwiTipo.TextLength > 0 Then
            e.Filter.Add(New Cyrinex.Expertis.Engine.StringFilterItem("IdTipo", FilterOperator.Equal, Me.fwiTipo.Text))
        End If
    End Sub

    ''' <summary>
    ''' Applies the "CantidadNegativa" style to any negative Cantidad, Precio or Importe cell. Other
    ''' cells keep the grid's default style. All three columns must exist in whichever view is
    ''' loaded.
    ''' </summary>
    Private Sub Grid_FormattingRow(ByVal sender As Object, _
                                   ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow

        If e.Row.Cells("Cantidad").Value < 0 Then
            e.Row.Cells("Cantidad").FormatStyle = Me.Grid.FormatStyles("CantidadNegativa")
        End If
        If e.Row.Cells("Precio").Value < 0 Then
            e.Row.Cells("Precio").FormatStyle = Me.Grid.FormatStyles("CantidadNegativa")
        End If
        If e.Row.Cells("Importe").Value < 0 Then
            e.Row.Cells("Importe").FormatStyle = Me.Grid.FormatStyles("CantidadNegativa")
        End If
    End Sub

End Class
