' Lists work order control lines with their consumed quantity and amount, filtered by the search
' controls, and lets the user open a line's work order or push checked pending lines to stock. On
' Load the form binds enum lists to controls and registers one grid action and one toolbar action.
' QueryExecuting builds the filter from every search control, and QueryExecuted recomputes the
' totals. The stock action sends each checked pending line to a business task one at a time,
' gathers every result, then re-runs the query and shows the results in a dialog. Option Compare
' Text makes string comparisons in this file case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.GlobalActions
Imports Cyrinex.Expertis.Business.Compra
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.Common
Imports Cyrinex.Expertis.Business.Mnto
Imports Cyrinex.Expertis.Business.Mnto.ServicioMnto
Imports Cyrinex.Expertis.Business.Temp
Imports Cyrinex.Expertis.Engine.Actions


Public Class CIOTControlMaterial
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Runs from Load before any query, so the EstadoStock value list is in place when the grid
    ''' first shows rows.
    ''' </summary>
    Private Sub LoadEnums()
        AdvIndiceOT.DataSource = New EnumData("enumtotipoot")
        EnumData.PopulateValueList("EstadoStock", Grid.Columns("EstadoStock"))
        CmbEstado.DataSource = New EnumData("enumomcActualizado")
    End Sub


    Private Sub LoadGridActions()
        Grid.Actions.Add( _
            "Abrir Orden Trabajo", _
            New ActionProcedure(AddressOf AccionGridAbrirOT), _
            ExpertisApp.GetIcon("xOrdenesFabricacion.ico", Nothing))
    End Sub

    Private Sub LoadToolbarActions()
        Me.FormActions.Add( _
            "Actualizar Stocks", _
            New ActionProcedure(AddressOf AccionActualizarStocks), _
            ExpertisApp.GetIcon("xMovimStock.ico", Nothing))
    End Sub

    Private Sub CalcularTotales()
        ' Both totals sum the whole grid, not just the checked rows, and are refreshed after every
        ' query.
        nbxGridCantidad.Value = Grid.GetTotal(Grid.Columns("QConsumida"), Janus.Windows.GridEX.AggregateFunction.Sum)
        nbxGridImporte.Value = Grid.GetTotal(Grid.Columns("ImporteA"), Janus.Windows.GridEX.AggregateFunction.Sum)
    End Sub
    Private Sub AccionGridAbrirOT()
        ' Nz passes Nothing when the current row's IDOT is null.
        AccionAbrirOT(Nz(Grid.Value("IDOT"), Nothing))
    End Sub


    Private Sub AccionActualizarStocks()

        If ExistenLineasSeleccionadas(Grid) Then
            Dim dtLineas As DataTable
            Dim dvLineas As List(Of DataRow)

            dtLineas = Grid.CheckedRecords
            ' Keeps only checked lines whose EstadoStock is null or Pendiente. For example, three
            ' checked lines with one already updated give two lines to process. Lines in any other
            ' state are skipped without a message.
            dvLineas = (From linea As DataRow In dtLineas _
                        Where (linea.Item("EstadoStock") Is DBNull.Value _
                         OrElse linea.Item("EstadoStock") = enumavlEstadoStock.Pendiente)).ToList

            ' When nothing is pending, checks are cleared and the query re-runs so the grid shows
            ' current states.
            If dvLineas.Count = 0 Then
                ExpertisApp.GenerateMessage("No hay líneas para actualizar", MessageBoxButtons.OK, MessageBoxIcon.Error)
                UnCheckAllRecords()
                ExecuteQuery.InvokeOnClick()
                Exit Sub
            End If

            With Me.Grid

                Dim StockUpdateData() As StockUpdateData
                Dim lngScriptErr As New DetalleActualizacionStock


                ' One DatosActualizarStock instance is reused for all lines, and its fields are
                ' overwritten on each pass. DrLinea receives the line's IDMntoOTControl value, not
                ' the row.
                Dim DatosActualizarStock As New Business.Mnto.ProcesoOT.DatosActualizarStock
                Dim lstResultados As New List(Of StockUpdateData)

                For nCont As Integer = 0 To dvLineas.Count - 1
                    DatosActualizarStock.DrLinea = dvLineas.Item(nCont)("IDMntoOTControl")
                    DatosActualizarStock.IDOT = dvLineas.Item(nCont)("IDOT")
                    ' One task call per line, so a failure on a later line leaves earlier lines
                    ' already processed.
                    StockUpdateData = ExpertisApp.ExecuteTask(Of ProcesoOT.DatosActualizarStock, StockUpdateData())(AddressOf ProcesoOT.ActualizarStocks, DatosActualizarStock)
                    ' Reloads data after every line, not once at the end.
                    RetrieveData()


                    ' A Nothing result from the task adds nothing to the list.
                    If Not StockUpdateData Is Nothing Then lstResultados.AddRange(StockUpdateData)
                    ' Reassigned on every pass with the results gathered so far, so after the loop
                    ' the dialog holds the results of all lines.
                    lngScriptErr.DataSource = lstResultados.ToArray

                Next

                ' The refresh and the results dialog depend on the results gathered from all
                ' calls. If there are none, the checks stay set and no dialog opens.
                If lstResultados.Count > 0 Then
                    ' Accepts pending changes on the checked-records table before the checks are
                    ' cleared and the query re-runs.
                    dtLineas.AcceptChanges()
                    UnCheckAllRecords()
                    ExecuteQuery.InvokeOnClick()
                    lngScriptErr.ShowDialog()
                End If
                ' The dialog is disposed whether or not it was shown.
                lngScriptErr.Dispose()

            End With


        End If

    End Sub


    Private Sub CIActivoHora_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skips enum and action setup in the designer.
        If Me.DesignMode Then Exit Sub

        LoadEnums()

        LoadGridActions()

        LoadToolbarActions()
    End Sub

    Private Sub CIActivoHora_QueryExecuted( _
    ByVal sender As Object, ByRef e As QueryExecutedEventArgs) _
    Handles Me.QueryExecuted
        CalcularTotales()
    End Sub

    Private Sub CIActivoHora_QueryExecuting( _
    ByVal sender As System.Object, ByRef e As QueryExecutingEventArgs) _
    Handles Me.QueryExecuting
        e.Filter.Add("IdArticulo", FilterOperator.Equal, AdvArticulo.Text)
        e.Filter.Add("IdTipo", FilterOperator.Equal, AdvTipo.Text)
        e.Filter.Add("IdFamilia", FilterOperator.Equal, AdvFamilia.Text)
        e.Filter.Add("IdOT", FilterOperator.Equal, AdvNROT.Value)
        e.Filter.Add("IdEstadoOT", FilterOperator.Equal, AdvEstadoOT.Text)
        e.Filter.Add("IdTipoOT", FilterOperator.Equal, AdvTipoOT.Text)
        e.Filter.Add("Indice", FilterOperator.Equal, AdvIndiceOT.Value)
        e.Filter.Add("IdActivo", FilterOperator.Equal, AdvActivo.Text)
        e.Filter.Add("IdCentroCoste", FilterOperator.Equal, AdvCentroCoste.Text)
        e.Filter.Add("IdClaseActivo", FilterOperator.Equal, AdvClaseActivo.Text)
        e.Filter.Add("IdZona", FilterOperator.Equal, AdvZona.Text)
        e.Filter.Add("IdContador", FilterOperator.Equal, AdvContador.Text)
        ' Each date field gets an inclusive lower and upper bound from a pair of controls.
        ' FechaRealizacion takes its bounds from the ClbFechaPlanif controls.
        e.Filter.Add("FechaControl", FilterOperator.GreaterThanOrEqual, ClbFechaControl.Value)
        e.Filter.Add("FechaControl", FilterOperator.LessThanOrEqual, ClbFechaControlHasta.Value)
        e.Filter.Add("FechaSolicitud", FilterOperator.GreaterThanOrEqual, ClbFechaSolicitudDesde.Value)
        e.Filter.Add("FechaSolicitud", FilterOperator.LessThanOrEqual, ClbFechaSolicitudHasta.Value)
        e.Filter.Add("FechaRealizacion", FilterOperator.GreaterThanOrEqual, ClbFechaPlanifDesde.Value)
        e.Filter.Add("FechaRealizacion", FilterOperator.LessThanOrEqual, ClbFechaPlanifHasta.Value)
        e.Filter.Add("FechaCierre", FilterOperator.GreaterThanOrEqual, ClbFechaCierreDesde.Value)
        e.Filter.Add("FechaCierre", FilterOperator.LessThanOrEqual, ClbFechaCierreHasta.Value)
        e.Filter.Add("EstadoStock", FilterOperator.Equal, CmbEstado.Value)
    End Sub

    Private Sub AdvContador_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvContador.SetPredefinedFilter
        ' Limits counter lookups to entries whose Entidad equals the MntoOT type name.
        e.Filter.Add(New StringFilterItem("Entidad", GetType(MntoOT).Name))
    End Sub

    Private Sub AdvFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvFamilia.SetPredefinedFilter
        ' Family lookups are narrowed to the chosen type only when a type has been entered.
        If Length(AdvTipo.Text) > 0 Then e.Filter.Add("IdTipo", FilterOperator.Equal, AdvTipo.Text)
    End Sub
End Class
