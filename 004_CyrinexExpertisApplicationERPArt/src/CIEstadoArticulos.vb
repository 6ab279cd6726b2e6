' Lists articles with their status in a grid and lets the user give a new status to the checked
' rows. OnLoad reads the GestionBodegas parameter once into blnBodega. That flag picks the grid
' view, and the Load handler uses it to decide whether the extra columns and search controls
' appear. The QueryExecuting handler builds the filter from the search controls on every query.
' ModificarEstadoArticulo sends the checked article IDs to the business layer as one task, then
' clears the checks and runs the query again. Option Compare Text makes string comparisons in this
' file case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Negocio.Articulo
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.General
Public Class CIEstadoArticulos
    Inherits CIMnto

    ''' <summary>
    ''' Set once per form load. Both the view name and the visibility of the extra columns and
    ''' controls read it, so the two always agree.
    ''' </summary>
    Private blnBodega As Boolean


    ''' <summary>
    ''' The parameter is read before the base OnLoad runs, and in Windows Forms that call raises
    ''' Load. So the base load already sees the chosen view, and the Load handler sees blnBodega.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        blnBodega = New Parametro().GestionBodegas
        If blnBodega Then
            Grid.ViewName = "vFrmCIEstadoArticulosBodega"
        Else
            Grid.ViewName = "vFrmCIEstadoArticulos"
        End If
        MyBase.OnLoad(e)
    End Sub
    ''' <summary>
    ''' LoadEnums must run before LoadInitFilterCriteria. Otherwise cbxActivo would get its default
    ''' value before it has a data source holding that value.
    ''' </summary>
    Protected Overridable Sub CIEstadoArticulos_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadGrid()
        LoadToolBarActions()
        LoadGridActions()
        LoadEnums()
        LoadInitFilterCriteria()

    End Sub

    ''' <summary>
    ''' The extra columns are read-only (NoEdit) and are added only when blnBodega is set. Their
    ''' label and search controls are hidden otherwise, so the user can neither see nor fill those
    ''' criteria.
    ''' </summary>
    Protected Overridable Sub LoadGrid()
        If blnBodega Then
            With Grid
                .Columns.Add("IDAnada", Janus.Windows.GridEX.ColumnType.Text, Janus.Windows.GridEX.EditType.NoEdit).Caption = "Añada"
                .Columns.Add("DescAnada", Janus.Windows.GridEX.ColumnType.Text, Janus.Windows.GridEX.EditType.NoEdit).Caption = "Desc. Añada"
                .Columns.Add("IDColorVino", Janus.Windows.GridEX.ColumnType.Text, Janus.Windows.GridEX.EditType.NoEdit).Caption = "Color Vino"
                .Columns.Add("DescColorVino", Janus.Windows.GridEX.ColumnType.Text, Janus.Windows.GridEX.EditType.NoEdit).Caption = "Desc. Color Vino"
                .Columns.Add("IDCategoriaVino", Janus.Windows.GridEX.ColumnType.Text, Janus.Windows.GridEX.EditType.NoEdit).Caption = "Categoria"
                .Columns.Add("DescCategoriaVino", Janus.Windows.GridEX.ColumnType.Text, Janus.Windows.GridEX.EditType.NoEdit).Caption = "Desc. Categoria"
                .Columns.Add("IDFormato", Janus.Windows.GridEX.ColumnType.Text, Janus.Windows.GridEX.EditType.NoEdit).Caption = "Formato"
                .Columns.Add("DescFormato", Janus.Windows.GridEX.ColumnType.Text, Janus.Windows.GridEX.EditType.NoEdit).Caption = "Desc. Formato"
                .Columns.Add("IDMarcaComercial", Janus.Windows.GridEX.ColumnType.Text, Janus.Windows.GridEX.EditType.NoEdit).Caption = "Marca"
                .Columns.Add("DescMarcaComercial", Janus.Windows.GridEX.ColumnType.Text, Janus.Windows.GridEX.EditType.NoEdit).Caption = "Desc. Marca"
                .Columns.Add("IDEmpresa", Janus.Windows.GridEX.ColumnType.Text, Janus.Windows.GridEX.EditType.NoEdit).Caption = "Empresa"
                .Columns.Add("DescEmpresa", Janus.Windows.GridEX.ColumnType.Text, Janus.Windows.GridEX.EditType.NoEdit).Caption = "Desc. Empresa"
            End With
        End If
        lblAnada.Visible = blnBodega
        advAnada.Visible = blnBodega
        lblColor.Visible = blnBodega
        advColor.Visible = blnBodega
        lblCategoria.Visible = blnBodega
        advCategoria.Visible = blnBodega
        lblMarca.Visible = blnBodega
        advMarca.Visible = blnBodega
        lblFormato.Visible = blnBodega
        advFormato.Visible = blnBodega
        lblEmpresa.Visible = blnBodega
        advEmpresa.Visible = blnBodega

    End Sub

    Protected Overridable Sub LoadToolBarActions()
        FormActions.Add("Modificar Estado Artículo", AddressOf ModificarEstadoArticulo, ExpertisApp.GetIcon("replace2.ico"))
    End Sub
    Protected Overridable Sub LoadGridActions()
        Grid.Actions.Add("Ver Artículo", AddressOf VerArticulo, ExpertisApp.GetIcon("xArticulos.ico"))
    End Sub

    ''' <summary>
    ''' The same enumBoolean values (Si, Indiferente and the rest) are tested in the QueryExecuting
    ''' handler.
    ''' </summary>
    Protected Overridable Sub LoadEnums()
        cbxActivo.DataSource = New EnumData("enumBoolean")
    End Sub

    ''' <summary>
    ''' The defaults are active articles only and an empty stock range. This also runs when the
    ''' filter is cleared, so clearing brings back "active only" rather than a blank combo.
    ''' </summary>
    Protected Overridable Sub LoadInitFilterCriteria()
        cbxActivo.Value = BusinessEnum.enumBoolean.Si
        NtbStockDesde.Value = Nothing
        NtbStockHasta.Value = Nothing
    End Sub
   
    Protected Overridable Sub CIEstadoArticulos_FilterCleared(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        LoadInitFilterCriteria()
    End Sub

    ''' <summary>
    ''' Every search control adds its criterion, including the winery ones that may be hidden. The
    ''' two Stock entries form an inclusive range: from 10 to 50 keeps rows where 10 ≤ Stock ≤ 50.
    ''' </summary>
    Protected Overridable Sub CIEstadoArticulos_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        e.Filter.Add("IDArticulo", FilterOperator.Equal, advArticulo.Text, FilterType.String)
        e.Filter.Add("IDTipo", FilterOperator.Equal, advTipo.Text, FilterType.String)
        e.Filter.Add("IDFamilia", FilterOperator.Equal, advFamilia.Text, FilterType.String)
        e.Filter.Add("IDSubFamilia", FilterOperator.Equal, advSubFamilia.Text, FilterType.String)
        e.Filter.Add("IDEstado", FilterOperator.Equal, advEstado.Text, FilterType.String)
        e.Filter.Add("IDAnada", FilterOperator.Equal, advAnada.Text, FilterType.String)
        e.Filter.Add("IDColorVino", FilterOperator.Equal, advColor.Text, FilterType.String)
        e.Filter.Add("IDMarcaComercial", FilterOperator.Equal, advMarca.Text, FilterType.String)
        e.Filter.Add("IDCategoriaVino", FilterOperator.Equal, advCategoria.Text, FilterType.String)
        e.Filter.Add("IDFormato", FilterOperator.Equal, advFormato.Text, FilterType.String)
        e.Filter.Add("IDEmpresa", FilterOperator.Equal, advEmpresa.Text, FilterType.String)
        e.Filter.Add("Stock", FilterOperator.GreaterThanOrEqual, NtbStockDesde.Text, FilterType.Numeric)
        e.Filter.Add("Stock", FilterOperator.LessThanOrEqual, NtbStockHasta.Text, FilterType.Numeric)
        ' Nz turns an empty combo into Indiferente. So both "nothing selected" and Indiferente
        ' leave out the Activo criterion, and any other value adds an equality on Activo.
        If [Global].Nz(cbxActivo.Value, BusinessEnum.enumBoolean.Indiferente) <> BusinessEnum.enumBoolean.Indiferente Then
            e.Filter.Add("Activo", FilterOperator.Equal, cbxActivo.Value, FilterType.Boolean)
        End If
    End Sub

    ''' <summary>
    ''' Restricts the family lookup to the chosen type, but only when a type has been entered.
    ''' </summary>
    Protected Overridable Sub advIDFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advFamilia.SetPredefinedFilter
        If [Global].Length(advTipo.Value) > 0 Then
            e.Filter.Add("IdTipo", FilterOperator.Equal, advTipo.Value)
        End If
    End Sub

    ''' <summary>
    ''' Restricts the subfamily lookup by type and by family, each one only when it has been filled
    ''' in.
    ''' </summary>
    Protected Overridable Sub advSubfamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles advSubFamilia.SetPredefinedFilter
        If [Global].Length(advTipo.Value) > 0 Then
            e.Filter.Add("IdTipo", FilterOperator.Equal, advTipo.Value)
        End If
        If [Global].Length(advFamilia.Value) > 0 Then
            e.Filter.Add("IdFamilia", FilterOperator.Equal, advFamilia.Value)
        End If
    End Sub


    ''' <summary>
    ''' Does nothing when the current row has no IDArticulo.
    ''' </summary>
    Protected Overridable Sub VerArticulo()
        If [Global].Length(Grid.Value("IDArticulo")) > 0 Then
            Dim strFormActivo As String = "MARTICULO"
            ' An open MARTICULO form is closed first, so reopening it applies the filter for the
            ' current row's article.
            If ExpertisApp.IsFormOpen(strFormActivo) Then
                ExpertisApp.CloseForm(strFormActivo)
            End If

            ExpertisApp.OpenForm(strFormActivo, New StringFilterItem("IDArticulo", FilterOperator.Equal, Grid.Value("IDArticulo")))

        End If
    End Sub

    ''' <summary>
    ''' Checks run in order: a status must be chosen first, then at least one row must be checked.
    ''' Each failed check only shows a message.
    ''' </summary>
    Protected Overridable Sub ModificarEstadoArticulo()
        If [Global].Length(cmbEstado.Value) > 0 Then
            If Grid.CheckedRecords.Rows.Count > 0 Then
                Dim lstArticulos As New List(Of String)
                ' One ID is taken per checked row; IDs are not de-duplicated.
                For Each row As DataRow In Grid.CheckedRecords.Rows
                    lstArticulos.Add(row!IDArticulo)
                Next
                Dim objArticulo As New DatosArticuloEstado(lstArticulos, CStr(cmbEstado.Value))
                Dim blnMod As Boolean
                ' ExecuteTask runs ModificarArticuloEstado with the whole list and the status. Its
                ' Boolean result decides only whether the confirmation message is shown.
                blnMod = ExpertisApp.ExecuteTask(New Task(Of DatosArticuloEstado, Boolean)(AddressOf Negocio.Articulo.ModificarArticuloEstado), objArticulo)
                If blnMod Then
                    ExpertisApp.GenerateMessage("El Estado de los Artículos ha sido modificado.")
                End If
                ' The checks are cleared and the query re-run whatever the result, so the grid
                ' shows the statuses as they are now stored.
                UncheckAll.InvokeOnClick()
                ExecuteQuery.InvokeOnClick()
            Else
                ExpertisApp.GenerateMessage("Debe seleccionar algún Artículo.")
            End If
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar el Estado.")
        End If

    End Sub
End Class
