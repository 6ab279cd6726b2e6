' Searches delivery-note (albarán) rows by supplier, date range, criterion, difference range and a
' correct/incorrect flag, and applies one new demerit to every row currently loaded in the grid.
' The form's QueryExecuting event turns the filter controls into query conditions, FilterCleared
' resets those controls, and Load fills the Correcto combo and registers the form and grid
' actions. The update action checks that the chosen demerit exists. It then packs the grid's data
' table and the new demerit into a DataDemerito, runs ActualizaDemeritos through
' ExpertisApp.ExecuteTask, and calls Execute. Option Compare Text makes string comparisons in this
' file case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Calidad
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Calidad.AlbaranCompraValoracion

Public Class CIActMasiva

#Region " Acciones sobre el formulario "

    ''' <summary>
    ''' Runs only when the demerit box holds text; its Value is then looked up as a numeric
    ''' IDDemerito, so a typed but nonexistent code is rejected with a warning before any row is
    ''' touched.
    ''' </summary>
    Private Sub ActualizarDemerito()
        Dim objDemerito As Demerito
        Dim dtDemerito As DataTable
        Dim DtLinea As DataDemerito

        If Length(AdvNuevoDemerito.Text) > 0 Then
            objDemerito = New Demerito
            'Comprobamos que el Demérito que nos han picado existe
            dtDemerito = objDemerito.Filter(New FilterItem("IDDemerito", FilterOperator.Equal, AdvNuevoDemerito.Value, FilterType.Numeric))
            ' A Nothing result is handled the same as zero rows: both mean the demerit cannot be
            ' used.
            If dtDemerito Is Nothing OrElse dtDemerito.Rows.Count = 0 Then
                Expertis.Engine.UI.ExpertisApp.GenerateMessage("El Demérito no existe o se ha eliminado", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                ' Comprobamos que haya lineas seleccionadas
                If Not Grid.DataSource Is Nothing AndAlso Grid.RecordCount > 0 Then
                    ' Se llena el objeto y se llama a la función
                    DtLinea = New DataDemerito
                    ' The whole grid data source is passed, so every row returned by the current
                    ' query is sent for update, not only a highlighted one.
                    DtLinea.Dt = Grid.DataSource
                    DtLinea.NuevoDemerito = AdvNuevoDemerito.Value
                    ExpertisApp.ExecuteTask(Of DataDemerito)(AddressOf ActualizaDemeritos, DtLinea)
                    ' Execute is called after the task so the grid is queried again with the
                    ' current filters before the success message appears.
                    Execute()
                    ExpertisApp.GenerateMessage("Proceso finalizado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Else
            Expertis.Engine.UI.ExpertisApp.GenerateMessage("El nuevo Demérito es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

#End Region

    Private Sub LoadDatos()
        CmbCorrecto.DataSource = EnumData.enumView("enumBoolean")
        CmbCorrecto.Value = enumBoolean.Todos
        Me.FormActions.Add("Actualizar Deméritos", AddressOf ActualizarDemerito)
    End Sub

    Private Sub AplicarFiltros(ByRef e As QueryExecutingEventArgs)
        e.Filter.Add("IDProveedor", FilterOperator.Equal, AdvProveedor.Value, FilterType.String)
        e.Filter.Add("FechaAlbaran", FilterOperator.GreaterThanOrEqual, ClbFechaDesde.Value, FilterType.Data)
        e.Filter.Add("FechaAlbaran", FilterOperator.LessThanOrEqual, ClbFechaHasta.Value, FilterType.Data)
        e.Filter.Add("IDCriterio", FilterOperator.Equal, AdvCriterio.Value, FilterType.Numeric)
        e.Filter.Add("Diferencia", FilterOperator.GreaterThanOrEqual, NtbDiferenciaDesde.Value, FilterType.Numeric)
        e.Filter.Add("Diferencia", FilterOperator.LessThanOrEqual, NtbDiferenciaHasta.Value, FilterType.Numeric)

        If CmbCorrecto.Value <> enumBoolean.Todos Then
            Select Case CmbCorrecto.Value
                Case enumBoolean.Si
                    e.Filter.Add("Correcto", FilterOperator.Equal, True)
                Case enumBoolean.No
                    e.Filter.Add("Correcto", FilterOperator.Equal, False)
            End Select
        End If
    End Sub

    Private Sub LimpiarFiltros()
        AdvProveedor.Value = Nothing
        AdvProveedor.Text = String.Empty
        ClbFechaDesde.Value = Nothing
        ClbFechaDesde.Text = String.Empty
        ClbFechaHasta.Value = Nothing
        ClbFechaHasta.Text = String.Empty
        AdvCriterio.Value = Nothing
        NtbDiferenciaDesde.Text = String.Empty
        NtbDiferenciaDesde.Value = Nothing
        NtbDiferenciaHasta.Text = String.Empty
        NtbDiferenciaHasta.Value = Nothing
        AdvNuevoDemerito.Text = String.Empty
        AdvNuevoDemerito.Value = Nothing
        CmbCorrecto.Value = CInt(enumBoolean.Todos)
    End Sub

    Private Sub LoadGridActions()
        Grid.Actions.Add("Abrir Albarán", AddressOf AccionAbrirAlbaran)
        Grid.Actions.Add("Abrir Proveedor", AddressOf AccionAbrirProveedor)
    End Sub

    Private Sub AccionAbrirAlbaran()
        ' An already open form is closed first so it reopens filtered to the current row's
        ' IDAlbaran instead of keeping its earlier data.
        If ExpertisApp.IsFormOpen("MALBC") Then ExpertisApp.CloseForm("MALBC")
        ExpertisApp.OpenForm("MALBC", New Engine.FilterItem("IDAlbaran", FilterOperator.Equal, Grid.GetValue("IDAlbaran")))
    End Sub

    Private Sub AccionAbrirProveedor()
        ' Same close-then-reopen pattern, filtered to the current row's IDProveedor.
        If ExpertisApp.IsFormOpen("MPROV") Then ExpertisApp.CloseForm("MPROV")
        ExpertisApp.OpenForm("MPROV", New Engine.FilterItem("IDProveedor", FilterOperator.Equal, Grid.GetValue("IDProveedor")))
    End Sub

#Region "Eventos "

    ''' <summary>
    ''' Loading the combo and form action comes before the grid actions; the two steps do not depend
    ''' on each other.
    ''' </summary>
    Private Sub CIActMasiva_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadDatos()
        LoadGridActions()
    End Sub

    Private Sub CIActMasiva_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        AplicarFiltros(e)
    End Sub

    Private Sub CIActMasiva_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        LimpiarFiltros()
    End Sub

#End Region

End Class
