' Queries wine analyses and shows, for a chosen template analysis, one grid column per result
' field returned by the business layer; with Option Compare Text, string comparisons are
' case-insensitive. Loading hides the toolbar Search command, fills the combo boxes (preselecting
' the default analysis from the parameters) and adds a grid action that opens the selected
' analysis. QueryExecuting builds the filter from the criteria and cancels the base query. It then
' calls BdgVinoAnalisis.GetAnalisis itself, rebuilds the grid columns from the returned table and
' narrows rows by up to four variable ranges. dtResult, mVariables and the Cargando flag carry
' state between queries and analysis changes.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine

Public Class BdgCIAnalisiVinoDetallada

    Inherits CIMnto

#Region " Form "

    ''' <summary>
    ''' The eight range boxes start as DBNull so QueryExecuting's length checks treat them as empty
    ''' and add no range item until the user types a bound.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        txtValorVariableDesde1.Value = DBNull.Value
        txtValorVariableDesde2.Value = DBNull.Value
        txtValorVariableDesde3.Value = DBNull.Value
        txtValorVariableDesde4.Value = DBNull.Value
        txtValorVariableHasta1.Value = DBNull.Value
        txtValorVariableHasta2.Value = DBNull.Value
        txtValorVariableHasta3.Value = DBNull.Value
        txtValorVariableHasta4.Value = DBNull.Value
    End Sub

#End Region

#Region "Eventos"

    ''' <summary>
    ''' Last table returned by GetAnalisis; the next query uses its columns to remove the previous
    ''' dynamic columns from the grid.
    ''' </summary>
    Private dtResult As DataTable
    ''' <summary>
    ''' Variables of the selected analysis; refreshed by CargarComboBoxs, ConfiguracionGrid and
    ''' cbxAnalisis_Validating.
    ''' </summary>
    Private mVariables As DataTable

    ''' <summary>
    ''' True until the first query finishes and again after the analysis changes; while true, the
    ''' grid layout is neither captured nor restored around a query.
    ''' </summary>
    Private Cargando As Boolean = True

    ''' <summary>
    ''' The toolbar is configured first, then the combos, then the grid action, so the default
    ''' analysis is selected before any query can run.
    ''' </summary>
    Private Sub BdgCIAnalisiVinoDetallada_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadConfigToolbar()

        CargarComboBoxs()

        LoadGridActions()
    End Sub

#Region "Carga "

    ''' <summary>
    ''' Oculta o hace visible los Botones
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadConfigToolbar()
        Toolbar.Commands("Search").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    ''' <summary>
    ''' Registers a grid action that acts on the current row through CargarAnalisis.
    ''' </summary>
    Private Sub LoadGridActions()
        With Grid
            .Actions.Add("Ver Analisis Vino", AddressOf CargarAnalisis)
        End With
    End Sub

    Private Sub CargarAnalisis()
        With Grid
            ' Opens form BDGVA filtered on the row's IdVinoAnalisis Guid only when the current row
            ' has that value.
            If Not (.GetValue("IdVinoAnalisis") Is Nothing) Then
                ExpertisApp.OpenForm("BDGVA", New Cyrinex.Expertis.Engine.GuidFilterItem("IdVinoAnalisis", FilterOperator.Equal, .GetValue("IdVinoAnalisis")), Nothing, Nothing)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Fills the deposit-type and last-analysis combos from enums, then binds both analysis combos
    ''' to the full analysis table.
    ''' </summary>
    Private Sub CargarComboBoxs()
        cbxTipoDep.DataSource = New Engine.UI.EnumData(GetType(TipoDeposito))
        cbxUltimoAna.DataSource = New Engine.UI.EnumData("EsUltimoAnalisis")
        ' Same starting value that FilterClearing restores.
        cbxUltimoAna.Value = 1

        Dim analisis As New Business.Bodega.BdgAnalisis
        Dim dt As DataTable = analisis.Filter()

        '3ª. Analisis si existen
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            Dim param As New Cyrinex.Expertis.Business.General.Parametro
            Dim valor As String = param.AnalisiPredeterminadoVino

            Dim f As New Filter
            f.Add(New StringFilterItem("IDAnalisis", valor))
            ' Checks whether the parameter's default analysis exists by running the composed ADO
            ' expression against the loaded table.
            Dim rows() As DataRow = dt.Select(f.Compose(New AdoFilterComposer))
            ' Both combos share one table: cbxAnalisis supplies the template name for GetAnalisis,
            ' cbxAnalisis2 supplies the IDAnalisis filter value.
            cbxAnalisis.DataSource = dt
            cbxAnalisis2.DataSource = dt
            '4ª. Predeterminado si existe
            If Not rows Is Nothing AndAlso rows.Length > 0 Then
                cbxAnalisis.Value = valor
                cbxAnalisis.Text = valor
                ' Reuses the same filter f, so mVariables holds the variables of the default
                ' analysis.
                mVariables = New BdgAnalisisVariable().Filter(f)
            Else
                ' When the default analysis is missing, the combos stay bound but nothing is
                ' preselected, and the user must pick a template before querying.
                ExpertisApp.GenerateMessage("El Análisis Predetermindo que está definido en el Parámetro (ANALISIPRE) no está dado de alta en el Mantenimiento de Analisis.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Limits family search to the selected type when one is entered.
    ''' </summary>
    Private Sub advIDFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIDFamilia.SetPredefinedFilter
        If Length(advIDTipo.Text) > 0 Then
            e.Filter.Add("IdTipo", FilterOperator.Equal, advIDTipo.Text)
        End If

    End Sub

    ''' <summary>
    ''' Limits subfamily search to the selected type and family, each only when entered.
    ''' </summary>
    Private Sub advIDSubfamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advIDSubfamilia.SetPredefinedFilter
        If Length(advIDTipo.Text) > 0 Then
            e.Filter.Add("IdTipo", FilterOperator.Equal, advIDTipo.Text)
        End If
        If Length(advIDFamilia.Text) > 0 Then
            e.Filter.Add("IdFamilia", FilterOperator.Equal, advIDFamilia.Text)
        End If

    End Sub

    Private Sub advCodigoFoss_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advCodigoFoss.SetPredefinedFilter
        ' The length is used as a Boolean, so any non-zero length restricts the search to the
        ' entered analysis number.
        If Length(advIDVinoAnalisis.Text) Then
            e.Filter.Add("NVinoAnalisis", FilterOperator.Equal, advIDVinoAnalisis.Text)
        End If
    End Sub

#End Region


#End Region

#Region "Métodos"

    Private Sub BdgCIAnalisiVinoDetallada_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' Without a template analysis nothing can be loaded, so the query is cancelled with a
        ' message.
        If Length(cbxAnalisis.Text) = 0 Then
            e.Cancel = True
            ExpertisApp.GenerateMessage("Debe especificar un análisis de plantilla", MessageBoxButtons.OK, MessageBoxIcon.Information, Cyrinex.Expertis.Engine.UI.ExpertisApp.Title)
        Else
            Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            e.Filter.Add("NVinoAnalisis", FilterOperator.Equal, advIDVinoAnalisis.Text)
            e.Filter.Add("IDAnalisis", FilterOperator.Equal, cbxAnalisis2.Value)
            ' Article is a range: advIDArticulo is the lower bound and advIdArticuloHasta the
            ' upper bound.
            e.Filter.Add("IDArticulo", FilterOperator.GreaterThanOrEqual, advIDArticulo.Text)
            e.Filter.Add("IDArticulo", FilterOperator.LessThanOrEqual, advIdArticuloHasta.Text)
            e.Filter.Add("IDEstadoVino", FilterOperator.Equal, advIDEstadoVino.Text)
            e.Filter.Add("CodigoFoss", FilterOperator.Equal, advCodigoFoss.Text)
            e.Filter.Add("IDDeposito", FilterOperator.Equal, advIDDeposito.Text)
            e.Filter.Add("TipoDeposito", FilterOperator.Equal, cbxTipoDep.Value)
            e.Filter.Add("IDDeposito", FilterOperator.Equal, advIDDeposito.Text)
            e.Filter.Add("IDNave", FilterOperator.Equal, advIDNave.Text)
            e.Filter.Add("IDBarrica", FilterOperator.Equal, advIDBarrica.Text)
            e.Filter.Add("IDMadera", FilterOperator.Equal, advIDMadera.Text)

            e.Filter.Add("IDTipo", FilterOperator.Equal, advIDTipo.Text)
            e.Filter.Add("IDFamilia", FilterOperator.Equal, advIDFamilia.Text)
            e.Filter.Add("IDSubfamilia", FilterOperator.Equal, advIDSubfamilia.Text)

            ' The last-analysis restriction is added only when the combo holds Si; any other value
            ' leaves all analyses in.
            If cbxUltimoAna.Value = BusinessEnum.EsUltimoAnalisis.Si Then
                e.Filter.Add("EsUltimoAnalisisDepArt", FilterOperator.Equal, cbxUltimoAna.Value)
            End If
            ' Each date bound is added only when its box has text, so either end of a range may
            ' stay open.
            If Length(clbFechaAnalisis.Text) > 0 Then
                e.Filter.Add("FechaAnalisis", FilterOperator.GreaterThanOrEqual, clbFechaAnalisis.Value)
            End If
            If Length(clbFechaAnalisishasta.Text) > 0 Then
                e.Filter.Add("FechaAnalisis", FilterOperator.LessThanOrEqual, clbFechaAnalisishasta.Value)
            End If
            If Length(clbFechaVinoDesde.Text) > 0 Then
                e.Filter.Add("FechaVino", FilterOperator.GreaterThanOrEqual, clbFechaVinoDesde.Value)
            End If
            If Length(clbFechaVinoHasta.Text) > 0 Then
                e.Filter.Add("FechaVino", FilterOperator.LessThanOrEqual, clbFechaVinoHasta.Value)
            End If

            e.Filter.Add("Lote", FilterOperator.Equal, txtLote.Text)
            ' The base query is cancelled on purpose; the rest of this method loads the grid
            ' itself from GetAnalisis.
            e.Cancel = True
            RecordsState = RecordsState.AddingNew
            Dim layout As New Janus.Windows.GridEX.GridEXLayout
            ' The user's layout is captured before the data source is cleared, so a re-query with
            ' the same analysis keeps column order and widths.
            If Not Cargando Then layout = Grid.GetLayout()
            Grid.DataSource = Nothing
            Dim analisis As New Business.Bodega.BdgVinoAnalisis

            If Length(cbxAnalisis.Text) > 0 Then
                '' Eliminamos las columnas anteriores
                If Not dtResult Is Nothing AndAlso dtResult.Rows.Count > 0 Then
                    For Each col As DataColumn In dtResult.Columns()
                        If Grid.Columns.Contains(col.ColumnName) Then Grid.Columns.Remove(Grid.Columns(col.ColumnName))
                    Next
                End If
                ' Passes the template analysis name and the inner filter built above, with both
                ' flags False.
                Dim param As New Business.Bodega.BdgVinoAnalisis.StGetAnalisis(cbxAnalisis.Text, e.Filter.InnerFilter, False, False)

                ' Runs GetAnalisis through ExpertisApp.ExecuteTask and keeps its table for display
                ' and for column removal next time.
                dtResult = ExpertisApp.ExecuteTask(Of Business.Bodega.BdgVinoAnalisis.StGetAnalisis, DataTable)(AddressOf Business.Bodega.BdgVinoAnalisis.GetAnalisis, param)

                ' With no rows or no columns the grid keeps a Nothing data source and
                ' ConfiguracionGrid is skipped.
                If Not dtResult Is Nothing AndAlso dtResult.Rows.Count > 0 AndAlso dtResult.Columns.Count > 0 Then
                    '' Establecemos las columnas
                    For Each col As DataColumn In dtResult.Columns
                        ' Missing columns are added as read-only text columns named after the
                        ' result columns.
                        If Not Grid.Columns.Contains(col.ColumnName) Then
                            Grid.Columns.Add(col.ColumnName, Janus.Windows.GridEX.ColumnType.Text, Janus.Windows.GridEX.EditType.NoEdit)
                        End If
                    Next
                    ' The view works on a copy, so row filtering leaves dtResult's rows untouched.
                    Dim dtView As New DataView(dtResult.Copy())
                    Dim f As New Filter
                    ' Each of the four variable slots filters its value column named after the
                    ' variable plus _N; e.g. variable X with Desde 12 and Hasta 14 adds X_N >= 12
                    ' and X_N <= 14, and a slot with no bounds adds nothing.
                    If Length(AdvIdVariable1.Value) > 0 Or Length(AdvIdVariable2.Value) > 0 Or Length(AdvIdVariable3.Value) > 0 Or Length(AdvIdVariable4.Value) > 0 Then

                        If Length(AdvIdVariable1.Value) > 0 Then
                            If Length(txtValorVariableDesde1.Value) > 0 Then
                                f.Add(New NumberFilterItem(CStr(AdvIdVariable1.Value) & "_N", FilterOperator.GreaterThanOrEqual, txtValorVariableDesde1.Value))
                            End If
                            If Length(txtValorVariableHasta1.Value) > 0 Then
                                f.Add(New NumberFilterItem(CStr(AdvIdVariable1.Value) & "_N", FilterOperator.LessThanOrEqual, txtValorVariableHasta1.Value))
                            End If
                        End If
                        If Length(AdvIdVariable2.Value) > 0 Then
                            If Length(txtValorVariableDesde2.Value) > 0 Then
                                f.Add(New NumberFilterItem(CStr(AdvIdVariable2.Value) & "_N", FilterOperator.GreaterThanOrEqual, txtValorVariableDesde2.Value))
                            End If
                            If Length(txtValorVariableHasta2.Value) > 0 Then
                                f.Add(New NumberFilterItem(CStr(AdvIdVariable2.Value) & "_N", FilterOperator.LessThanOrEqual, txtValorVariableHasta2.Value))
                            End If
                        End If
                        If Length(AdvIdVariable3.Value) > 0 Then
                            If Length(txtValorVariableDesde3.Value) > 0 Then
                                f.Add(New NumberFilterItem(CStr(AdvIdVariable3.Value) & "_N", FilterOperator.GreaterThanOrEqual, txtValorVariableDesde3.Value))
                            End If
                            If Length(txtValorVariableHasta3.Value) > 0 Then
                                f.Add(New NumberFilterItem(CStr(AdvIdVariable3.Value) & "_N", FilterOperator.LessThanOrEqual, txtValorVariableHasta3.Value))
                            End If
                        End If
                        If Length(AdvIdVariable4.Value) > 0 Then
                            If Length(txtValorVariableDesde4.Value) > 0 Then
                                f.Add(New NumberFilterItem(CStr(AdvIdVariable4.Value) & "_N", FilterOperator.GreaterThanOrEqual, txtValorVariableDesde4.Value))
                            End If
                            If Length(txtValorVariableHasta4.Value) > 0 Then
                                f.Add(New NumberFilterItem(CStr(AdvIdVariable4.Value) & "_N", FilterOperator.LessThanOrEqual, txtValorVariableHasta4.Value))
                            End If
                        End If
                        ' The row filter is set only when at least one variable is chosen;
                        ' otherwise every returned row is shown.
                        dtView.RowFilter = f.Compose(New AdoFilterComposer)
                    End If

                    Grid.DataSource = dtView
                    ' Fills the TipoDeposito column's value list from the TipoDeposito enum.
                    EnumData.PopulateValueList(GetType(TipoDeposito), Grid.Columns("TipoDeposito"))

                    ConfiguracionGrid()
                End If
            End If
            ' The saved layout is reapplied only after a normal re-query; on first load or after
            ' an analysis change the new columns keep the grid's own layout.
            If Not Cargando Then Grid.LoadLayout(layout)
            ' From here on, queries preserve the user's layout until the analysis changes.
            Cargando = False
            Cursor.Current = System.Windows.Forms.Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Hides technical columns and sets captions and widths; only IdVinoAnalisis is checked with
    ''' Contains, so every other column named here must be in the result.
    ''' </summary>
    Private Sub ConfiguracionGrid()
        If Grid.Columns.Contains("IdVinoAnalisis") Then Grid.Columns("IdVinoAnalisis").Visible = False

        Grid.Columns("IdVino").Visible = False
        Grid.Columns("NVinoAnalisis").Visible = False
        Grid.Columns("IDAnalisis").Visible = False
        Grid.Columns("CodigoFoss").Visible = False
        Grid.Columns("EsUltimoAnalisisDepArt").Visible = False
        Grid.Columns("ObservacionesAnalisis").Visible = False
        Grid.Columns("TipoDeposito").Visible = False
        Grid.Columns("IDNave").Visible = False
        Grid.Columns("IDTipo").Visible = False
        Grid.Columns("DescTipo").Visible = False
        Grid.Columns("IDFamilia").Visible = False
        Grid.Columns("DescFamilia").Visible = False
        Grid.Columns("IDSubFamilia").Visible = False
        Grid.Columns("DescSubFamilia").Visible = False
        Grid.Columns("IDBarrica").Visible = False
        Grid.Columns("DescBarrica").Visible = False
        Grid.Columns("IDMadera").Visible = False
        Grid.Columns("Ocupacion").Visible = False

        Grid.Columns("FechaAnalisis").Caption = "Fecha Análisis"
        Grid.Columns("FechaAnalisis").Width = 80
        Grid.Columns("FechaVino").Caption = "Fecha Vino"
        Grid.Columns("FechaVino").Width = 80

        Grid.Columns("IDDeposito").Caption = "Depósito"

        Grid.Columns("IDEstadoVino").Caption = "Estado Vino"
        Grid.Columns("IDEstadoVino").Caption = "Estado Vino"
        Grid.Columns("IDEstadoVino").Width = 80

        Grid.Columns("IDArticulo").Caption = "Artículo"
        Grid.Columns("DescArticulo").Caption = "Desc. Artículo"
        Grid.Columns("DescArticulo").Width = 160

        Grid.Columns("Lote").Width = 60

        ' Reloads the template analysis variables and hides each variable's _N column, the same
        ' column that QueryExecuting's variable ranges filter on.
        mVariables = New BdgAnalisisVariable().Filter(New StringFilterItem("IDAnalisis", cbxAnalisis.Value))
        For Each var As DataRow In mVariables.Rows
            Grid.Columns(var("IDVariable") & "_N").Visible = False
        Next

    End Sub
    ''' <summary>
    ''' Resets the criteria this form owns: both date ranges, the last-analysis combo, the lot and
    ''' the four variable slots.
    ''' </summary>
    Private Sub BdgCIAnalisiVinoDetallada_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterClearing
        clbFechaVinoHasta.TextBox.Text = String.Empty
        clbFechaVinoDesde.TextBox.Text = String.Empty

        clbFechaAnalisishasta.TextBox.Text = String.Empty
        clbFechaAnalisis.TextBox.Text = String.Empty


        cbxUltimoAna.Value = 1
        txtLote.TextBox.Text = String.Empty

        ClearCriteriosVariables()
    End Sub

    ''' <summary>
    ''' Clears each variable slot's code and puts its bounds back to DBNull, as in the constructor,
    ''' so no range is applied next query.
    ''' </summary>
    Private Sub ClearCriteriosVariables()
        AdvIdVariable1.TextBox.Clear()
        txtValorVariableDesde1.Value = DBNull.Value
        txtValorVariableHasta1.Value = DBNull.Value
        AdvIdVariable2.TextBox.Clear()
        txtValorVariableDesde2.Value = DBNull.Value
        txtValorVariableHasta2.Value = DBNull.Value
        AdvIdVariable3.TextBox.Clear()
        txtValorVariableDesde3.Value = DBNull.Value
        txtValorVariableHasta3.Value = DBNull.Value
        AdvIdVariable4.TextBox.Clear()
        txtValorVariableDesde4.Value = DBNull.Value
        txtValorVariableHasta4.Value = DBNull.Value
    End Sub

    ''' <summary>
    ''' Variable searches list only variables of the template analysis; with no analysis chosen,
    ''' NoRowsFilterItem makes the search return nothing.
    ''' </summary>
    Private Sub AdvIdVariables_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvIdVariable4.SetPredefinedFilter, AdvIdVariable3.SetPredefinedFilter, AdvIdVariable2.SetPredefinedFilter, AdvIdVariable1.SetPredefinedFilter
        If Length(cbxAnalisis.Text) > 0 Then
            e.Filter.Add(New StringFilterItem("IDAnalisis", cbxAnalisis.Text))
        Else
            e.Filter.Add(New NoRowsFilterItem)
        End If
    End Sub

    ''' <summary>
    ''' A new analysis brings a different column set, so the layout goes back to Diseño Inicial and
    ''' Cargando stops the next query from saving or restoring the old layout.
    ''' </summary>
    Private Sub cbxAnalisis_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxAnalisis.ValueChanged
        Grid.mLayout.CurrentLayout = "Diseño Inicial"
        Grid.mLayout.DefaultLayout = "Diseño Inicial"

        Cargando = True
    End Sub

    ''' <summary>
    ''' Keeps mVariables in step with the chosen analysis, or clears it when the combo is empty.
    ''' </summary>
    Private Sub cbxAnalisis_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbxAnalisis.Validating
        If Length(cbxAnalisis.Value) > 0 Then
            mVariables = New BdgAnalisisVariable().Filter(New StringFilterItem("IDAnalisis", cbxAnalisis.Value))
        Else
            mVariables = Nothing
        End If
    End Sub

#End Region

#Region "Variables"
#End Region

End Class
