' Builds a delivery-rating summary per customer. When a query runs, the customer, article and date
' filters are sent with the selected quality criterion to a server task, and the task's table
' becomes the grid's data source. As each row is drawn, its customer is looked up in that table to
' pick a status icon and fill the figure cells. Loading fills the status value list and the
' criterion combo, and registers a grid action that opens a detail form keyed by the current
' customer. Option Compare Text makes string comparisons here case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Calidad
Imports Cyrinex.Expertis.Business.BusinessEnum

Public Class CIResumenDeEntregas

    Private Sub LoadDatos()
        EnumData.PopulateValueList("enumpvlEstado", Grid.Columns("EstadoCalificacion"))
        ObtenerCriterioValoracion()
    End Sub

    ''' <summary>
    ''' Both date bounds are added with whatever the date boxes hold. The summary is then rebuilt
    ''' from this filter before the engine's own query runs.
    ''' </summary>
    Private Sub AplicarFiltros(ByRef e As QueryExecutingEventArgs)
        Dim Fil As New Engine.Filter
        If Nz(AdvCliente.Value, "") <> "" Then
            Fil.Add("IDCliente", FilterOperator.Equal, AdvCliente.Value)
        End If
        If Nz(AdvArticulo.Value, "") <> "" Then
            Fil.Add("IDArticulo", FilterOperator.Equal, AdvArticulo.Value)
        End If
        Fil.Add("FechaEntrega", FilterOperator.GreaterThanOrEqual, ClbFechaDesde.Value)
        Fil.Add("FechaEntrega", FilterOperator.LessThanOrEqual, ClbFechaHasta.Value)
        ResumenDeEntregas(Fil)
        ' The engine query gets only the customer condition; the article and date limits reach the
        ' summary task alone.
        e.Filter.Add("IDCliente", FilterOperator.Equal, AdvCliente.Value)
    End Sub

    ''' <summary>
    ''' Resets both Value and Text of each box, so neither the bound value nor the typed text
    ''' carries into the next query.
    ''' </summary>
    Private Sub LimpiarFiltros()
        AdvCliente.Value = Nothing
        AdvCliente.Text = String.Empty
        AdvArticulo.Value = Nothing
        AdvArticulo.Text = String.Empty
        ClbFechaDesde.Value = Nothing
        ClbFechaDesde.Text = String.Empty
        ClbFechaHasta.Value = Nothing
        ClbFechaHasta.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Runs only when a criterion is chosen; otherwise the grid keeps its current data and a
    ''' warning is shown. Pet carries the filter and criterion to the task and receives the result
    ''' table.
    ''' </summary>
    Private Sub ResumenDeEntregas(ByVal FilDatos As Engine.Filter)
        If Length(CmbCriterioCalif.Value) > 0 Then
            Dim Pet As New CriterioValoracion.DataCriterio
            Pet.f = FilDatos
            Pet.Criterio = CmbCriterioCalif.Value
            Pet.Dt = ExpertisApp.ExecuteTask(Of CriterioValoracion.DataCriterio, DataTable) _
              (AddressOf CriterioValoracion.ResumenDeEntregas, Pet)
            ' The grid is replaced with the task result. On an empty or null result,
            ' the grid is cleared and a message is shown.
            If Not IsNothing(Pet.Dt) AndAlso Pet.Dt.Rows.Count > 0 Then
                BindEditEvents(Pet.Dt)
                Grid.DataSource = Pet.Dt
                ExpertisApp.GenerateMessage("Proceso finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Grid.DataSource = Pet.Dt
                ExpertisApp.GenerateMessage("No se han encontrado datos.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            ExpertisApp.GenerateMessage("El Criterio Calificación es obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Only criteria of the personalised type are offered. If none are found, the combo's data
    ''' source is left unchanged.
    ''' </summary>
    Private Sub ObtenerCriterioValoracion()
        Dim objData As New CriterioValoracion
        Dim dt As DataTable
        dt = objData.Filter(New FilterItem("TipoCriterio", FilterOperator.Equal, enumCriteriosCalidad.Personalizado), Nothing, Nothing)
        If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
            CmbCriterioCalif.DataSource = dt
        End If
    End Sub


#Region " Eventos "

    Private Sub CIResumenDeEntregas_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skipped in the designer, where the data calls would run against no application.
        If Not Me.DesignMode Then
            LoadDatos()
            LoadGridActions()
        End If
    End Sub

    Private Sub LoadGridActions()
        Grid.Actions.Add("Ver Detalle", AddressOf VerDetalleCalificacion)
    End Sub

    Private Sub CIResumenDeEntregas_QueryExecuting(ByVal sender As System.Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        AplicarFiltros(e)
    End Sub

    Private Sub CIResumenDeEntregas_FilterCleared(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        LimpiarFiltros()
    End Sub

    ''' <summary>
    ''' Opens the line detail of the chosen criterion as a personalised criterion; nothing happens
    ''' without a selection.
    ''' </summary>
    Private Sub CmbDetalle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbDetalle.Click
        If Length(CmbCriterioCalif.Value) > 0 Then
            Dim fr As New frmCriterioValoracionLinea
            fr.AbrirCriterioValLinea(CmbCriterioCalif.Value, String.Empty, enumCriteriosCalidad.Personalizado, False)
        End If
    End Sub

    Private Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        Dim Dt As DataTable = Grid.DataSource
        If Not Dt Is Nothing AndAlso Dt.Rows.Count > 0 Then
            ' Single quotes in the ID are doubled so the Select expression stays valid; for
            ' example, O'Neil becomes 'O''Neil'. Only the first match is used.
            Dim Filas() As DataRow = Dt.Select("IDCliente = '" & Microsoft.VisualBasic.Replace(e.Row.Cells("IDCliente").Value & String.Empty, "'", "''") & "'")
            If Filas.Length > 0 Then
                ' An index of exactly 100 shows image 0, and any other value (such as 85) shows
                ' image 1. A row with no matching customer is left untouched.
                If Filas(0).Item("IndiceCalificacion") = 100 Then
                    e.Row.Cells("EstadoCalificacion").ImageIndex = 0
                Else
                    e.Row.Cells("EstadoCalificacion").ImageIndex = 1
                End If
                e.Row.Cells("Demerito").Text = Filas(0).Item("Demerito")
                e.Row.Cells("TotalPedidos").Text = Filas(0).Item("TotalPedidos")
                e.Row.Cells("TotalEntregas").Text = Filas(0).Item("TotalEntregas")
                e.Row.Cells("PedidosNoCumplidos").Text = Filas(0).Item("PedidosNoCumplidos")
                e.Row.Cells("DiasAtraso").Text = Filas(0).Item("DiasAtraso")
                e.Row.Cells("DiasAdelanto").Text = Filas(0).Item("DiasAdelanto")
                e.Row.Cells("IndiceCalificacion").Text = Filas(0).Item("IndiceCalificacion")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the description column of the selected criterion, or clears the label when the
    ''' selection is empty.
    ''' </summary>
    Private Sub CmbCriterioCalif_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCriterioCalif.ValueChanged
        If Length(CmbCriterioCalif.Value) > 0 Then
            ULblDescCritSel.Text = CmbCriterioCalif.SelectedItem("DescCriterio")
        Else
            ULblDescCritSel.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Passes the current row's customer as the primary key of form CALSUM. With no customer, an
    ''' empty key table is sent.
    ''' </summary>
    Private Sub VerDetalleCalificacion()
        Dim Pk As New Hashtable
        If Length(Grid.Value("IDCliente")) > 0 Then Pk("IDCliente") = Grid.Value("IDCliente")
        ExpertisApp.OpenForm("CALSUM", Nothing, Pk, Nothing)
    End Sub

#End Region

End Class
