' Form that shows stock availability built from work expeditions. The query reads its filters from
' the search controls, runs the business task `Disponibilidad.AnalisisDesdeExpedicionesDeObra`
' through `ExpertisApp` and binds the returned table to `Grid`. Each row's final quantity gets a
' colour style. Any user sort is rebuilt so that article and warehouse always lead. The grid's
' "Abrir Obra" action opens the work of the current row.
Option Compare Text
Option Explicit On 
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports System.Windows.Forms

Public Class DisponibilidadObra
	Inherits DisponibilidadBase

	Public Sub New()
		MyBase.New()

		'El Diseñador de Windows Forms requiere esta llamada.
		Me.InitializeComponent()
		' Grid is registered as the primary object only after InitializeComponent, because the
		' designer code creates it.
		MyBase.SetCIPrimaryObject(Grid, False)
		'Agregue cualquier inicialización después de la llamada a InitializeComponent()


	End Sub

       Private Sub DisponibilidadPedidoVenta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
           ' The action runs on whichever grid row is current when it is invoked.
           Me.Grid.Actions.Add("Abrir Obra", New ActionProcedure(AddressOf Me.AbrirOf))
       End Sub

       Private Sub advAlmacen_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles advAlmacen.SetPredefinedFilter
           ' Limits the warehouse lookup to records whose Activo flag is True.
           e.Filter.Add(New BooleanFilterItem("Activo", True))
       End Sub

	Protected Overrides Sub OnQueryExecuting(ByVal e As UI.QueryExecutingEventArgs)
		MyBase.OnQueryExecuting(e)
		' If the base class cancelled the query, nothing is sent to the business layer and the
		' grid keeps its current data.
		If e.Cancel Then Exit Sub

           Dim oDTA As New DisponibilidadExpObraInfo

           With oDTA
               .IDArticulo = Me.advArticulo.Text
               .IDAlmacen = Me.advAlmacen.Text
               .IDTipo = Me.advTipo.Text
               .IDFamilia = Me.advFamilia.Text
               .IDSubfamilia = Me.advSubfamilia.Text
               .Disponible = Me.txtDisponible.Text
               .FechaHasta = CDate(Me.clbFecha.Value)
               .IDCliente = Me.advCliente.Text
               .NObra = Me.advObra.Text
               Try
                   ' Any exception from the task or the binding is shown in a message box, and the
                   ' previous DataSource stays in place.
                   Dim dtAux As DataTable = ExpertisApp.ExecuteTask(Of DisponibilidadExpObraInfo, DataTable)(AddressOf Cyrinex.Expertis.Business.Negocio.Disponibilidad.AnalisisDesdeExpedicionesDeObra, oDTA)

                   Me.Grid.DataSource = dtAux
               Catch ex As Exception
                   MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)

               End Try
           End With
	End Sub

       Private Sub AbrirOf()
           Dim gGrid As Cyrinex.Expertis.Engine.UI.Grid = Me.Grid
           ' Opens nothing when the current row's IDObra has zero length.
           If Cyrinex.Expertis.Engine.Length(gGrid.Value("IDObra")) > 0 Then
               ExpertisApp.OpenForm("MGEO", New NumberFilterItem("IDObra", gGrid.Value("IDObra")), Nothing, Nothing)
           End If
       End Sub


       Private Sub _formattingRow(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
           ' A quantity of exactly zero counts as Negativo, not Positivo.
           If (e.Row.Cells("QDisponibleFinal").Value <= 0) Then
               e.Row.Cells("QDisponibleFinal").FormatStyle = Me.Grid.FormatStyles.Item("Negativo")
           Else
               e.Row.Cells("QDisponibleFinal").FormatStyle = Me.Grid.FormatStyles.Item("Positivo")
           End If
       End Sub

       Private Sub DisponibilidadObra_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterClearing
           ' Empties the warehouse, client and work filters when the filters are cleared.
           Me.advAlmacen.Text = vbNullString
           Me.advCliente.Text = vbNullString
           Me.advObra.Text = vbNullString
       End Sub

       Private Sub sortChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Grid.SortKeysChanged
           Dim keyFecha As Janus.Windows.GridEX.GridEXSortKey
           Dim keyArticulo As New Janus.Windows.GridEX.GridEXSortKey(Me.Grid.RootTable.Columns.Item("IDArticulo"), Janus.Windows.GridEX.SortOrder.Ascending)
           Dim keyAlmacen As New Janus.Windows.GridEX.GridEXSortKey(Me.Grid.RootTable.Columns.Item("IDAlmacen"), Janus.Windows.GridEX.SortOrder.Ascending)
           Dim keyObra As Janus.Windows.GridEX.GridEXSortKey
           Dim keyF As Janus.Windows.GridEX.GridEXSortKey
           Dim keyAux As Janus.Windows.GridEX.GridEXSortKey

           ' Checks whether the user's sort includes FechaEntrega or NObra, with FechaEntrega
           ' taking precedence.
           keyFecha = Me.Grid.RootTable.SortKeys.Item("FechaEntrega")
           keyObra = Me.Grid.RootTable.SortKeys.Item("NObra")
           If Not keyFecha Is Nothing Then
               ' Example: a descending sort on FechaEntrega becomes IDArticulo asc, IDAlmacen asc,
               ' FechaEntrega desc, IDObra desc.
               Me.Grid.RootTable.SortKeys.Clear()
               Me.Grid.RootTable.SortKeys.Add(keyArticulo)
               Me.Grid.RootTable.SortKeys.Add(keyAlmacen)
               Me.Grid.RootTable.SortKeys.Add(keyFecha)

               keyAux = New Janus.Windows.GridEX.GridEXSortKey(Me.Grid.RootTable.Columns.Item("IDObra"), keyFecha.SortOrder)
               Me.Grid.RootTable.SortKeys.Add(keyAux)
           ElseIf Not keyObra Is Nothing Then
               Me.Grid.RootTable.SortKeys.Clear()
               Me.Grid.RootTable.SortKeys.Add(keyArticulo)
               Me.Grid.RootTable.SortKeys.Add(keyAlmacen)

               ' When sorting by NObra, the order is IDArticulo, IDAlmacen, IDObra in NObra's
               ' direction, then FechaEntrega ascending, then NObra itself.
               keyAux = New Janus.Windows.GridEX.GridEXSortKey(Me.Grid.RootTable.Columns.Item("IDObra"), keyObra.SortOrder)
               keyF = New Janus.Windows.GridEX.GridEXSortKey(Me.Grid.RootTable.Columns.Item("FechaEntrega"), Janus.Windows.GridEX.SortOrder.Ascending)
               Me.Grid.RootTable.SortKeys.Add(keyAux)
               Me.Grid.RootTable.SortKeys.Add(keyF)
               Me.Grid.RootTable.SortKeys.Add(keyObra)
           ElseIf Me.Grid.RootTable.SortKeys.Count > 0 Then
               ' For any other column, only the first existing key is kept, placed after article
               ' and warehouse.
               Dim key As Janus.Windows.GridEX.GridEXSortKey = Me.Grid.RootTable.SortKeys.Item(0)
               Me.Grid.RootTable.SortKeys.Clear()
               Me.Grid.RootTable.SortKeys.Add(keyArticulo)
               Me.Grid.RootTable.SortKeys.Add(keyAlmacen)
               Me.Grid.RootTable.SortKeys.Add(key)
           End If
       End Sub
   End Class
