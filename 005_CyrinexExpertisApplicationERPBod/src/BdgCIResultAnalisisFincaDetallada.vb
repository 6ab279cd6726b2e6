' A query form that lists laboratory analysis results for vineyard plots, one row per plot sample,
' with the variables of a chosen template analysis laid out as columns. On load it hides the
' Search command, binds both analysis combos and preselects the default analysis from a parameter.
' When a query runs, it cancels the base query, builds its own filter from the form fields, and
' fetches a result table whose columns vary with the analysis. It then rebuilds the grid columns
' and narrows the rows by up to four numeric variable ranges. The Cargando flag, shared by the
' constructor, the query handler and the combo's change handler, decides whether the user's grid
' layout is saved and restored around a query. With Option Compare Text, string comparisons such
' as the "IdFinca" column check ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.General

Public Class BdgCIResultAnalisisFincaDetallada
    Inherits Engine.UI.CIMnto

    ''' <summary>
    ''' Result of the last query; its columns tell the next query which dynamic grid columns to
    ''' remove.
    ''' </summary>
    Private dtResult As DataTable
    ''' <summary>
    ''' Variables of the selected analysis; reloaded on load, on combo validation and in
    ''' ConfiguracionGrid.
    ''' </summary>
    Private mVariables As DataTable
    ''' <summary>
    ''' True until the first query finishes and again after the analysis changes; while true the
    ''' grid layout is neither captured nor restored.
    ''' </summary>
    Private Cargando As Boolean

    ''' <summary>
    ''' Cargando is set before InitializeComponent so that any event raised while the designer sets
    ''' up the controls already sees the loading state.
    ''' </summary>
    Public Sub New()
        ' Llamada requerida por el Diseñador.
        Cargando = True
        InitializeComponent()
        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().
        txtValorVariableDesde1.Value = Global.System.DBNull.Value
        ' The range bounds start as DBNull so that no variable range filter applies until the user
        ' types a value.
        txtValorVariableDesde2.Value = Global.System.DBNull.Value
        txtValorVariableDesde3.Value = Global.System.DBNull.Value
        txtValorVariableDesde4.Value = Global.System.DBNull.Value
        txtValorVariableHasta1.Value = Global.System.DBNull.Value
        txtValorVariableHasta2.Value = Global.System.DBNull.Value
        txtValorVariableHasta3.Value = Global.System.DBNull.Value
        txtValorVariableHasta4.Value = Global.System.DBNull.Value
    End Sub

    Private Sub BdgCIResultAnalisisFincaDetallada_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadConfigToolbar()
        CargarComboBoxs()
    End Sub

    Private Sub LoadConfigToolbar()
        DirectCast(Toolbar.Commands("Search"), Janus.Windows.UI.CommandBars.UICommand).Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    ''' <summary>
    ''' Binds both analysis combos to every analysis and preselects the default from the parameter,
    ''' but only if that analysis exists in the list.
    ''' </summary>
    Private Sub CargarComboBoxs()
        Dim oBusiness As Cyrinex.Expertis.Business.Bodega.BdgAnalisis = New Cyrinex.Expertis.Business.Bodega.BdgAnalisis
        Dim dtAna As DataTable = oBusiness.Filter
        Dim rowsAnalisis As DataRow()
        Dim f As Engine.Filter
        Dim param As Business.General.Parametro
        Dim PredeterminadoEs As String

        'Inicializacion del combo de variables
        If Not dtAna Is Nothing AndAlso dtAna.Rows.Count > 0 Then
            param = New Business.General.Parametro
            PredeterminadoEs = param.AnalisiPredeterminadoFinca
            f = New Engine.Filter
            f.Add(New Engine.StringFilterItem("IDAnalisis", PredeterminadoEs))
            ' Checks that the default analysis is among the loaded rows before selecting it; the
            ' same filter f is reused below to load its variables.
            rowsAnalisis = dtAna.Select(f.Compose(New Engine.AdoFilterComposer))

            cbxAnalisis.DataSource = dtAna
            cbxAnalisis2.DataSource = dtAna
            If Not rowsAnalisis Is Nothing AndAlso rowsAnalisis.Length > 0 Then
                cbxAnalisis.Value = PredeterminadoEs
                cbxAnalisis.Text = PredeterminadoEs
                mVariables = New Business.Bodega.BdgAnalisisVariable().Filter(f)
            Else
                ' Nothing is preselected in this case, so the query handler will refuse to run
                ' until the user picks an analysis.
                Engine.UI.ExpertisApp.GenerateMessage("El Análisis Predetermindo que está definido en el Parámetro (ANALISIFIN) no está dado de alta en el Mantenimiento de Analisis.", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
            End If
        End If

    End Sub

    Private Sub BdgCIAnalisiEntradaUvaDetallada_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        Dim analisis As Business.Bodega.BdgFincaAnalisis
        Dim oLay As Janus.Windows.GridEX.GridEXLayout

        ' A template analysis is required because getAnalisis builds the result columns from it.
        If Length(cbxAnalisis.Text) = 0 Then
            DirectCast(e, System.ComponentModel.CancelEventArgs).Cancel = True
            Engine.UI.ExpertisApp.GenerateMessage("Debe especificar un análisis de plantilla", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
        Else
            Me.Cursor = Cursors.WaitCursor
            ' IdAnalisis is taken from the second combo, while the template passed to getAnalisis
            ' is the first combo's text.
            e.Filter.Add("IdFinca", FilterOperator.Equal, Me.advIDFinca.Value)
            e.Filter.Add("IdAnalisis", FilterOperator.Equal, Me.cbxAnalisis2.Value)
            e.Filter.Add("IdMunicipio", FilterOperator.Equal, Me.advIDMunicipio.Text)
            e.Filter.Add("IDpropietario", FilterOperator.Equal, Me.advIDProveedor.Text)
            e.Filter.Add("CodigoFossUva", FilterOperator.Equal, Me.txtCodigoFossFinca.Text)
            e.Filter.Add("Fecha", FilterOperator.GreaterThanOrEqual, Me.CldFechaD.Value, Engine.FilterType.DateTime)
            e.Filter.Add("Fecha", FilterOperator.LessThanOrEqual, Me.CldFechaH.Value, Engine.FilterType.DateTime)
            e.Filter.Add("CExplotacion", FilterOperator.Equal, Me.advIDFincaPadre.Text, Engine.FilterType.String)
            e.Filter.Add("nfincaAnalisis", FilterOperator.Equal, Me.advNFincaAnalisis.Text, Engine.FilterType.String)
            ' Cancelling stops the base class from running its own query; this handler fills the
            ' grid itself and clears the record state.
            DirectCast(e, System.ComponentModel.CancelEventArgs).Cancel = True
            RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.None

            ' A blank layout is kept when loading, so the restore below is skipped and the grid
            ' keeps its default design.
            oLay = New Janus.Windows.GridEX.GridEXLayout
            If Cargando = False Then
                oLay = Me.Grid.GetLayout()
            End If

            analisis = New Business.Bodega.BdgFincaAnalisis
            If Length(cbxAnalisis.Text) > 0 Then
                ' Removes the columns added for the previous result, since a different analysis
                ' can yield a different set of variable columns.
                If Not dtResult Is Nothing AndAlso dtResult.Rows.Count > 0 Then
                    For Each c As DataColumn In dtResult.Columns
                        If Me.Grid.Columns.Contains(c.ColumnName) Then
                            Me.Grid.Columns.Remove(Me.Grid.Columns(c.ColumnName))
                        End If
                    Next
                End If
                ' The form filter's inner filter and the analysis text are packed into one
                ' argument for the task that runs getAnalisis.
                Dim stGetFinca As New Business.Bodega.BdgFincaAnalisis.StGetGAnalisis(cbxAnalisis.Text, e.Filter.InnerFilter)
                dtResult = ExpertisApp.ExecuteTask(Of Business.Bodega.BdgFincaAnalisis.StGetGAnalisis, DataTable)(AddressOf Business.Bodega.BdgFincaAnalisis.getAnalisis, stGetFinca)
                If Not dtResult Is Nothing AndAlso dtResult.Rows.Count > 0 AndAlso dtResult.Columns.Count > 0 Then

                    For Each c As DataColumn In dtResult.Columns
                        If Not Me.Grid.Columns.Contains(c.ColumnName) Then
                            ' Dynamic columns are added as read-only text with a translated
                            ' caption, and IdFinca is hidden in any letter case because of Option
                            ' Compare Text.
                            Me.Grid.Columns.Add(c.ColumnName, Janus.Windows.GridEX.ColumnType.Text, Janus.Windows.GridEX.EditType.NoEdit)
                            Me.Grid.Columns(c.ColumnName).Caption = ExpertisApp.Traslate(c.ColumnName)
                            If c.ColumnName = "IdFinca" Then
                                Me.Grid.Columns(c.ColumnName).Visible = False
                            End If
                        End If
                    Next
                    ' creación del batch view
                    Dim datosView As DataView = New DataView(dtResult.Copy)
                    Dim f As Engine.Filter
                    f = New Engine.Filter

                    ' Each variable range targets the companion column named after the variable
                    ' plus "_N", compared as a number. For example, variable V1 with Desde 10 and
                    ' Hasta 20 adds V1_N >= 10 and V1_N <= 20. A bound left empty adds no
                    ' condition, and a variable left empty ignores its bounds.
                    If Length(AdvIdVariable1.Value) > 0 Or Length(AdvIdVariable2.Value) > 0 Or Length(AdvIdVariable3.Value) > 0 Or Length(AdvIdVariable4.Value) > 0 Then
                        If Length(AdvIdVariable1.Value) > 0 Then
                            If Length(txtValorVariableDesde1.Value) > 0 Then
                                f.Add(New Engine.NumberFilterItem(CStr(AdvIdVariable1.Value) & "_N", FilterOperator.GreaterThanOrEqual, txtValorVariableDesde1.Value))
                            End If
                            If Length(txtValorVariableHasta1.Value) > 0 Then
                                f.Add(New Engine.NumberFilterItem(CStr(AdvIdVariable1.Value) & "_N", FilterOperator.LessThanOrEqual, txtValorVariableHasta1.Value))
                            End If
                        End If
                        If Length(AdvIdVariable2.Value) > 0 Then
                            If Length(txtValorVariableDesde2.Value) > 0 Then
                                f.Add(New Engine.NumberFilterItem(CStr(Me.AdvIdVariable2.Value) & "_N", FilterOperator.GreaterThanOrEqual, txtValorVariableDesde2.Value))
                            End If
                            If Length(txtValorVariableHasta2.Value) > 0 Then
                                f.Add(New Engine.NumberFilterItem(CStr(AdvIdVariable2.Value) & "_N", FilterOperator.LessThanOrEqual, txtValorVariableHasta2.Value))
                            End If
                        End If
                        If Length(AdvIdVariable3.Value) > 0 Then
                            If Length(txtValorVariableDesde3.Value) > 0 Then
                                f.Add(New Engine.NumberFilterItem(CStr(AdvIdVariable3.Value) & "_N", FilterOperator.GreaterThanOrEqual, txtValorVariableDesde3.Value))
                            End If
                            If Length(txtValorVariableHasta3.Value) > 0 Then
                                f.Add(New Engine.NumberFilterItem(CStr(Me.AdvIdVariable3.Value) & "_N", FilterOperator.LessThanOrEqual, txtValorVariableHasta3.Value))
                            End If
                        End If
                        If Length(AdvIdVariable4.Value) > 0 Then
                            If Length(txtValorVariableDesde4.Value) > 0 Then
                                f.Add(New Engine.NumberFilterItem(CStr(Me.AdvIdVariable4.Value) & "_N", FilterOperator.GreaterThanOrEqual, txtValorVariableDesde4.Value))
                            End If
                            If Length(txtValorVariableHasta4.Value) > 0 Then
                                f.Add(New Engine.NumberFilterItem(CStr(AdvIdVariable4.Value) & "_N", FilterOperator.LessThanOrEqual, txtValorVariableHasta4.Value))
                            End If
                        End If
                        ' The range conditions are applied in memory as a DataView RowFilter, not
                        ' sent to the server query.
                        datosView.RowFilter = f.Compose(New Engine.AdoFilterComposer)
                    End If

                    Me.Grid.DataSource = datosView
                    ConfiguracionGrid()

                Else
                    ' With no rows or no columns the grid is unbound, and ConfiguracionGrid is not
                    ' called.
                    Me.Grid.DataSource = Nothing
                End If
            End If
            If Cargando = False Then
                ' Restores the layout captured before the rebuild, so column order and widths
                ' chosen by the user survive repeated queries with the same analysis.
                Me.Grid.LoadLayout(oLay)
            End If
            Cargando = False
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Hides the key and code columns, sets captions and widths on the fixed columns, and hides
    ''' every variable's "_N" column, which is kept only for range filtering. It expects the result
    ''' to contain all the fixed columns named here.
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
        Me.Grid.Columns("CodigoFossUva").Visible = False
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
        Me.Grid.Columns("IDPropietario").Caption = ExpertisApp.Traslate("Proveedor")
        Me.Grid.Columns("CFinca").Caption = ExpertisApp.Traslate("Finca")
        Me.Grid.Columns("CFinca").Width = 60

        Me.Grid.Columns("DescFinca").Caption = ExpertisApp.Traslate("Desc. Finca")
        Me.Grid.Columns("Fecha").Width = 70
        Me.Grid.Columns("IDMunicipio").Caption = ExpertisApp.Traslate("Municipio")
        Me.Grid.Columns("IDMunicipio").Width = 60
        Me.Grid.Columns("DescMunicipio").Caption = ExpertisApp.Traslate("Desc. Municipio")
        ' mVariables is reloaded from the first combo's value, so the hidden "_N" columns match
        ' the variables of the analysis just shown.
        mVariables = (New BdgAnalisisVariable).Filter(New StringFilterItem("IDAnalisis", Me.cbxAnalisis.Value), Nothing, Nothing)

        For Each rowVar As DataRow In mVariables.Rows
            Me.Grid.Columns(rowVar("IDVariable") & "_N").Visible = False
        Next

    End Sub

    ''' <summary>
    ''' The date pickers' text boxes are cleared explicitly whenever the filter is cleared.
    ''' </summary>
    Private Sub BdgCIResultAnalisisFincaDetallada_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        Me.CldFechaD.TextBox.Text = String.Empty
        Me.CldFechaH.TextBox.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Limits the four variable lookups to variables of the chosen analysis; with no analysis the
    ''' lookups return no rows.
    ''' </summary>
    Private Sub AdvIdVariables_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles AdvIdVariable1.SetPredefinedFilter, AdvIdVariable2.SetPredefinedFilter, AdvIdVariable3.SetPredefinedFilter, _
                                                                                                                                    AdvIdVariable4.SetPredefinedFilter
        If Length(Me.cbxAnalisis.Text) > 0 Then
            e.Filter.Add(New Engine.StringFilterItem("IDAnalisis", Me.cbxAnalisis.Text))
        Else
            e.Filter.Add(New Engine.NoRowsFilterItem())
        End If
    End Sub


    ''' <summary>
    ''' A new analysis means different columns, so the grid falls back to the initial design and
    ''' Cargando is set so the next query neither saves nor restores the old layout.
    ''' </summary>
    Private Sub cbxAnalisis_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxAnalisis.ValueChanged
        Me.Grid.mLayout.CurrentLayout = "Diseño Inicial"
        Me.Grid.mLayout.DefaultLayout = "Diseño Inicial"
        Cargando = True
    End Sub

    ''' <summary>
    ''' Keeps mVariables in step with the combo; an empty selection clears it.
    ''' </summary>
    Private Sub cbxAnalisis_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbxAnalisis.Validating
        If Length(cbxAnalisis.Value) > 0 Then
            mVariables = (New BdgAnalisisVariable).Filter(New StringFilterItem("IDAnalisis", cbxAnalisis.Value), Nothing, Nothing)

        Else
            mVariables = Nothing
        End If
    End Sub

End Class
