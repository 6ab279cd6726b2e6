' Runs a detailed query of analysis results by finca, with grid columns built at run time from the
' template analysis chosen in cbxAnalisis. On load, both analysis combos are bound to all analyses
' and the default analysis from the parameters is preselected. When a query runs, QueryExecuting
' cancels the base form's own query, gets the results from BdgAnalisisCabecera.GetAnalisis,
' rebuilds the dynamic columns and applies up to four numeric variable ranges on the client
' through a DataView. dtResult, mVariables and Cargando carry state between queries and combo
' changes. Option Compare Text makes every string comparison here case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine

Public Class BdgCIResultAnalisisDetallada
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    ''' <summary>
    ''' Last result from GetAnalisis; its column names tell the next query which dynamic grid
    ''' columns to remove before adding the new set.
    ''' </summary>
    Private dtResult As DataTable
    ''' <summary>
    ''' Variables of the selected template analysis, reloaded on load, on validation and in
    ''' ConfiguracionGrid; used to hide each variable's numeric "_N" column.
    ''' </summary>
    Private mVariables As DataTable

    ''' <summary>
    ''' True until the first query and again after each template change; while True the grid layout
    ''' is neither saved before nor restored after the column rebuild, because the old layout
    ''' belongs to a different column set.
    ''' </summary>
    Private Cargando As Boolean = True

    ''' <summary>
    ''' The eight range boxes start as DBNull so their Length is zero and no range bound is applied
    ''' until the user types a value.
    ''' </summary>
    Public Sub New()

        ' Llamada necesaria para diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent()
        Me.txtValorVariableDesde1.Value = DBNull.Value
        Me.txtValorVariableDesde2.Value = DBNull.Value
        Me.txtValorVariableDesde3.Value = DBNull.Value
        Me.txtValorVariableDesde4.Value = DBNull.Value

        Me.txtValorVariableHasta1.Value = DBNull.Value
        Me.txtValorVariableHasta2.Value = DBNull.Value
        Me.txtValorVariableHasta3.Value = DBNull.Value
        Me.txtValorVariableHasta4.Value = DBNull.Value
    End Sub

    ''' <summary>
    ''' The toolbar is configured before the combos are loaded.
    ''' </summary>
    Private Sub BdgCIResultAnalisisFincaDetallada_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LoadConfigToolbar()
        Me.CargarComboBoxs()
    End Sub
    Private Sub LoadConfigToolbar()
        ' Searching goes only through the query filter and QueryExecuting.
        Me.Toolbar.Commands("Search").Visible = Janus.Windows.UI.InheritableBoolean.False
        ' Adds a grid action that opens the analysis of the selected result row.
        Me.Grid.Actions.Add("Abrir Análisis", AddressOf AccionAbrirAnalisis)
    End Sub
    ''' <summary>
    ''' Passes the current row's IDFinca and Fecha to form "BDGAN". IDFinca is hidden in the grid
    ''' but can still be read from the row.
    ''' </summary>
    Private Sub AccionAbrirAnalisis()

        Dim ht As New Hashtable
        ht.Add("IDFinca", Me.Grid.GetValue("IDFinca"))
        ht.Add("Fecha", Me.Grid.GetValue("Fecha"))


        Cyrinex.Expertis.Engine.UI.ExpertisApp.OpenForm("BDGAN", Nothing, ht, Nothing)
    End Sub

    ''' <summary>
    ''' Binds both analysis combos to every analysis and preselects the default analysis only if it
    ''' exists in that list.
    ''' </summary>
    Private Sub CargarComboBoxs()
        Dim cabecera As New Cyrinex.Expertis.Business.Bodega.BdgAnalisis
        Dim dTcabecera As DataTable = cabecera.Filter()

        If Not dTcabecera Is Nothing AndAlso dTcabecera.Rows.Count > 0 Then
            Dim rows() As DataRow
            Dim parametro As New Cyrinex.Expertis.Business.General.Parametro
            Dim analisisDefecto As String = parametro.AnalisiPredeterminadoFinca()

            Dim filter As New Cyrinex.Expertis.Engine.Filter
            filter.Add(New Cyrinex.Expertis.Engine.StringFilterItem("IDAnalisis", analisisDefecto))

            ' The matched rows only show whether the default analysis exists; they are not bound
            ' anywhere.
            rows = dTcabecera.Select(filter.Compose(New Cyrinex.Expertis.Engine.AdoFilterComposer))


            ' Both combos share one table, so each offers the same list of analyses.
            Me.cbxAnalisis.DataSource = dTcabecera
            Me.cbxAnalisis2.DataSource = dTcabecera

            If Not rows Is Nothing AndAlso rows.Length > 0 Then
                Me.cbxAnalisis.Value = analisisDefecto
                Me.cbxAnalisis.Text = analisisDefecto


                Dim AnalisisVariable As New Cyrinex.Expertis.Business.Bodega.BdgAnalisisVariable

                ' The same IDAnalisis filter loads the default analysis's variables, matching what
                ' cbxAnalisis_Validating loads for a manual choice.
                mVariables = AnalisisVariable.Filter(filter, Nothing, Nothing)

            Else
                ' Without a valid default nothing is preselected, so the user must pick a template
                ' before QueryExecuting will run.
                Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("El Análisis Predetermindo que está definido en el Parámetro (ANALISIFIN) no está dado de alta en el Mantenimiento de Analisis.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Replaces the framework query. It builds the filter, cancels the standard fetch, then loads
    ''' and shows the results itself.
    ''' </summary>
    Private Sub BdgCIAnalisiEntradaUvaDetallada_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting


        ' A template is required because its variables define the result columns.
        If Cyrinex.Expertis.Engine.Global.Length(Me.cbxAnalisis.Text) = 0 Then
            e.Cancel = True
            Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("Debe especificar un análisis de plantilla", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor
        e.Filter.Add("IdFinca", FilterOperator.Equal, Me.advIDFinca.Value)
        ' The record filter uses cbxAnalisis2, while cbxAnalisis is the template passed to
        ' GetAnalisis, so the two combos can hold different analyses.
        e.Filter.Add("IdAnalisis", FilterOperator.Equal, Me.cbxAnalisis2.Value)
        e.Filter.Add("IdMunicipio", FilterOperator.Equal, Me.advIDMunicipio.Text)
        e.Filter.Add("IDpropietario", FilterOperator.Equal, Me.advIDProveedor.Text)
        e.Filter.Add("Fecha", FilterOperator.GreaterThanOrEqual, Me.CldFechaD.Value, FilterType.Date)
        e.Filter.Add("Fecha", FilterOperator.LessThanOrEqual, Me.CldFechaH.Value, FilterType.Date)
        e.Filter.Add("CExplotacion", FilterOperator.Equal, Me.advIDFincaPadre.Text, FilterType.String)
        e.Filter.Add("nfincaAnalisis", FilterOperator.Equal, Me.advNFincaAnalisis.Text, FilterType.String)

        ' Cancelling here stops the base form from running its own query; the filter built above
        ' still reaches GetAnalisis through e.Filter.InnerFilter.
        e.Cancel = True
        Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.AsQuery

        Dim oLayout As New Janus.Windows.GridEX.GridEXLayout
        ' Captures the user's layout before the columns change, so it can be reloaded after the
        ' rebuild.
        If Not Me.Cargando Then oLayout = Me.Grid.GetLayout

        If Cyrinex.Expertis.Engine.Global.Length(Me.cbxAnalisis.Text) > 0 Then
            ' Removes only the columns that came from the previous result, so the next template's
            ' columns do not pile up on top of the old ones.
            If Not Me.dtResult Is Nothing AndAlso Me.dtResult.Rows.Count > 0 Then
                For Each dcolumn As DataColumn In Me.dtResult.Columns
                    If Me.Grid.Columns.Contains(dcolumn.ColumnName) Then
                        Me.Grid.Columns.Remove(Me.Grid.Columns(dcolumn.ColumnName))
                    End If
                Next
            End If

            Dim st As New Cyrinex.Expertis.Business.Bodega.BdgAnalisisCabecera.StGetGAnalisis(Me.cbxAnalisis.Text, e.Filter.InnerFilter)
            Me.dtResult = Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Bodega.BdgAnalisisCabecera.StGetGAnalisis, DataTable)(AddressOf Cyrinex.Expertis.Business.Bodega.BdgAnalisisCabecera.GetAnalisis, st)

            ' An empty result or a result with no columns clears the grid instead of binding an
            ' empty view.
            If Not Me.dtResult Is Nothing AndAlso Me.dtResult.Rows.Count > 0 AndAlso Me.dtResult.Columns.Count > 0 Then
                For Each dcolumn As DataColumn In Me.dtResult.Columns
                    If Not Me.Grid.Columns.Contains(dcolumn.ColumnName) Then

                        Me.Grid.Columns.Add(dcolumn.ColumnName, Janus.Windows.GridEX.ColumnType.Text, Janus.Windows.GridEX.EditType.NoEdit)
                        ' Dynamic columns are text and read-only; captions go through translation
                        ' using the column name.
                        Me.Grid.Columns(dcolumn.ColumnName).Caption = Cyrinex.Expertis.Engine.UI.ExpertisApp.Traslate(dcolumn.ColumnName)

                        ' Under Option Compare Text this also matches a column named "IDFinca",
                        ' which is why that column ends up hidden.
                        If dcolumn.ColumnName = "IdFinca" Then
                            Me.Grid.Columns(dcolumn.ColumnName).Visible = False
                        End If
                    End If
                Next

                ' The view works on a copy, so RowFilter never alters dtResult, whose columns are
                ' used for removal on the next query.
                Dim dv As New DataView(Me.dtResult.Copy)

                Dim filter As New Cyrinex.Expertis.Engine.Filter

                ' Range filtering applies only if at least one variable is chosen. Each bound is
                ' added only when its box has a value, so a variable with just "Desde" gets only a
                ' lower bound.
                If Cyrinex.Expertis.Engine.Global.Length(Me.AdvIdVariable1.Value) > 0 Or Cyrinex.Expertis.Engine.Global.Length(Me.AdvIdVariable2.Value) > 0 Or Cyrinex.Expertis.Engine.Global.Length(Me.AdvIdVariable3.Value) > 0 Or Cyrinex.Expertis.Engine.Global.Length(Me.AdvIdVariable4.Value) > 0 Then

                    If Cyrinex.Expertis.Engine.Global.Length(Me.AdvIdVariable1.Value) > 0 Then
                        If Cyrinex.Expertis.Engine.Global.Length(Me.txtValorVariableDesde1.Value) > 0 Then
                            ' For a variable "X" with Desde 3 and Hasta 5, the filter gets X_N >=
                            ' 3 and X_N <= 5; these compare the numeric companion column, not the
                            ' displayed text column.
                            filter.Add(New Cyrinex.Expertis.Engine.NumberFilterItem(CStr(Me.AdvIdVariable1.Value) & "_N", FilterOperator.GreaterThanOrEqual, Me.txtValorVariableDesde1.Value))
                        End If
                        If Cyrinex.Expertis.Engine.Global.Length(Me.txtValorVariableHasta1.Value) > 0 Then
                            filter.Add(New Cyrinex.Expertis.Engine.NumberFilterItem(CStr(Me.AdvIdVariable1.Value) & "_N", FilterOperator.LessThanOrEqual, Me.txtValorVariableHasta1.Value))
                        End If
                    End If

                    If Cyrinex.Expertis.Engine.Global.Length(Me.AdvIdVariable2.Value) > 0 Then
                        If Cyrinex.Expertis.Engine.Global.Length(Me.txtValorVariableDesde2.Value) > 0 Then
                            filter.Add(New Cyrinex.Expertis.Engine.NumberFilterItem(CStr(Me.AdvIdVariable2.Value) & "_N", FilterOperator.GreaterThanOrEqual, Me.txtValorVariableDesde2.Value))
                        End If
                        If Cyrinex.Expertis.Engine.Global.Length(Me.txtValorVariableHasta2.Value) > 0 Then
                            filter.Add(New Cyrinex.Expertis.Engine.NumberFilterItem(CStr(Me.AdvIdVariable2.Value) & "_N", FilterOperator.LessThanOrEqual, Me.txtValorVariableHasta2.Value))
                        End If
                    End If

                    If Cyrinex.Expertis.Engine.Global.Length(Me.AdvIdVariable3.Value) > 0 Then
                        If Cyrinex.Expertis.Engine.Global.Length(Me.txtValorVariableDesde3.Value) > 0 Then
                            filter.Add(New Cyrinex.Expertis.Engine.NumberFilterItem(CStr(Me.AdvIdVariable3.Value) & "_N", FilterOperator.GreaterThanOrEqual, Me.txtValorVariableDesde3.Value))
                        End If
                        If Cyrinex.Expertis.Engine.Global.Length(Me.txtValorVariableHasta3.Value) > 0 Then
                            filter.Add(New Cyrinex.Expertis.Engine.NumberFilterItem(CStr(Me.AdvIdVariable3.Value) & "_N", FilterOperator.LessThanOrEqual, Me.txtValorVariableHasta3.Value))
                        End If
                    End If

                    If Cyrinex.Expertis.Engine.Global.Length(Me.AdvIdVariable4.Value) > 0 Then
                        If Cyrinex.Expertis.Engine.Global.Length(Me.txtValorVariableDesde4.Value) > 0 Then
                            filter.Add(New Cyrinex.Expertis.Engine.NumberFilterItem(CStr(Me.AdvIdVariable4.Value) & "_N", FilterOperator.GreaterThanOrEqual, Me.txtValorVariableDesde4.Value))
                        End If
                        If Cyrinex.Expertis.Engine.Global.Length(Me.txtValorVariableHasta4.Value) > 0 Then
                            filter.Add(New Cyrinex.Expertis.Engine.NumberFilterItem(CStr(Me.AdvIdVariable4.Value) & "_N", FilterOperator.LessThanOrEqual, Me.txtValorVariableHasta4.Value))
                        End If
                    End If

                    ' The client-side filter is composed into ADO syntax for DataView.RowFilter,
                    ' applied after GetAnalisis and on top of the server-side filter.
                    dv.RowFilter = filter.Compose(New Cyrinex.Expertis.Engine.AdoFilterComposer)

                End If

                Me.Grid.DataSource = dv
                ' Runs after binding because it needs the columns the view exposes.
                Me.ConfiguracionGrid()
            Else
                Me.Grid.DataSource = Nothing
            End If
        End If


        ' Skipped on the first query after a template change, so a layout saved for another column
        ' set is not forced on the new columns.
        If Not Me.Cargando Then Me.Grid.LoadLayout(oLayout)

        ' Later queries on the same template keep the user's layout.
        Me.Cargando = False
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Hides fixed identifier and description columns and the numeric "_N" variable columns, and
    ''' sets captions and widths for the visible columns.
    ''' </summary>
    Private Sub ConfiguracionGrid()
        Me.Grid.Columns("IDAnalisis").Visible = False
        Me.Grid.Columns("DescAnalisis").Visible = False
        Me.Grid.Columns("NFincaAnalisis").Visible = False
        Me.Grid.Columns("IDPropietario").Visible = False
        Me.Grid.Columns("DescProveedor").Visible = False
        Me.Grid.Columns("IDFincaPadre").Visible = False
        Me.Grid.Columns("DescExplotacion").Visible = False
        Me.Grid.Columns("CExplotacion").Visible = False
        Me.Grid.Columns("IDVariedad").Visible = False
        Me.Grid.Columns("DescVariedad").Visible = False
        Me.Grid.Columns("IDTipoViñedo").Visible = False
        Me.Grid.Columns("IDSuelo").Visible = False
        Me.Grid.Columns("IDRiego").Visible = False
        Me.Grid.Columns("IDMarco").Visible = False
        Me.Grid.Columns("IDExposicion").Visible = False
        Me.Grid.Columns("IDOrientacion").Visible = False
        Me.Grid.Columns("IDPoda").Visible = False
        Me.Grid.Columns("IDPortaInjerto").Visible = False
        Me.Grid.Columns("IDRelieve").Visible = False
        Me.Grid.Columns("IDPedregosidad").Visible = False
        Me.Grid.Columns("IDAnalisisCabecera").Visible = False

        Me.Grid.Columns("IDZonaFinca").Visible = False
        Me.Grid.Columns("DescZonaFinca").Visible = False
        Me.Grid.Columns("IDExposicion").Visible = False
        Me.Grid.Columns("IDExplotacionFinca").Visible = False
        Me.Grid.Columns("DescExplotacionFinca").Visible = False

        Me.Grid.Columns("IDObservatorio").Caption = "Observatorio"
        Me.Grid.Columns("IDObservatorio").Width = 100
        Me.Grid.Columns("DescObservatorio").Caption = "Desc. Observatorio"
        Me.Grid.Columns("DescObservatorio").Width = 150

        Me.Grid.Columns("IDPropietario").Caption = Cyrinex.Expertis.Engine.UI.ExpertisApp.Traslate("Proveedor")
        Me.Grid.Columns("CFinca").Caption = Cyrinex.Expertis.Engine.UI.ExpertisApp.Traslate("Finca")
        Me.Grid.Columns("CFinca").Width = 100
        Me.Grid.Columns("DescFinca").Caption = Cyrinex.Expertis.Engine.UI.ExpertisApp.Traslate("Desc. Finca")
        Me.Grid.Columns("DescFinca").Width = 150
        Me.Grid.Columns("Fecha").Width = 85

        Me.Grid.Columns("IDMunicipio").Caption = Cyrinex.Expertis.Engine.UI.ExpertisApp.Traslate("Municipio")
        Me.Grid.Columns("IDMunicipio").Width = 100
        Me.Grid.Columns("DescMunicipio").Caption = Cyrinex.Expertis.Engine.UI.ExpertisApp.Traslate("Desc. Municipio")
        Me.Grid.Columns("DescMunicipio").Width = 150

        Dim variab As New Cyrinex.Expertis.Business.Bodega.BdgAnalisisVariable

        ' Reloads the template's variables; each one's "_N" column is used only by the range
        ' filter and is hidden from view.
        Me.mVariables = variab.Filter(New Cyrinex.Expertis.Engine.StringFilterItem("IDAnalisis", Me.cbxAnalisis.Value), Nothing, Nothing)

        For Each rVariable As DataRow In mVariables.Rows
            Me.Grid.Columns(rVariable("IDVariable") & "_N").Visible = False
        Next

    End Sub

    ''' <summary>
    ''' The date boxes are cleared through their TextBox so both date bounds show empty after the
    ''' filter is reset.
    ''' </summary>
    Private Sub BdgCIResultAnalisisFincaDetallada_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        Me.CldFechaD.TextBox.Text = String.Empty
        Me.CldFechaH.TextBox.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Limits the four variable lookups to the variables of the chosen template. With no template,
    ''' NoRowsFilterItem makes the lookups return nothing.
    ''' </summary>
    Private Sub AdvIdVariables_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvIdVariable1.SetPredefinedFilter, AdvIdVariable2.SetPredefinedFilter, AdvIdVariable3.SetPredefinedFilter, AdvIdVariable4.SetPredefinedFilter
        If Cyrinex.Expertis.Engine.Global.Length(Me.cbxAnalisis.Text) > 0 Then
            e.Filter.Add(New Cyrinex.Expertis.Engine.StringFilterItem("IDAnalisis", Me.cbxAnalisis.Text))
        Else
            e.Filter.Add(New Cyrinex.Expertis.Engine.NoRowsFilterItem)
        End If
    End Sub


    Private Sub cbxAnalisis_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxAnalisis.ValueChanged
        ' A new template gives a new column set, so the grid goes back to its initial layout.
        Me.Grid.mLayout.CurrentLayout = "Diseño Inicial"
        Me.Grid.mLayout.DefaultLayout = "Diseño Inicial"
        ' Tells the next query not to save or restore the current layout.
        Me.Cargando = True
    End Sub
    ''' <summary>
    ''' Keeps mVariables in step with the template the user picked. An empty selection leaves it
    ''' Nothing until ConfiguracionGrid reloads it.
    ''' </summary>
    Private Sub cbxAnalisis_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbxAnalisis.Validating
        If Cyrinex.Expertis.Engine.Global.Length(Me.cbxAnalisis.Value) > 0 Then
            Dim AnalisisVariable As New Cyrinex.Expertis.Business.Bodega.BdgAnalisisVariable
            mVariables = AnalisisVariable.Filter(New Cyrinex.Expertis.Engine.StringFilterItem("IDAnalisis", Me.cbxAnalisis.Value), Nothing, Nothing)
        Else
            Me.mVariables = Nothing
        End If
    End Sub

End Class
