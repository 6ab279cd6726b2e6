' A form that lists wines in three grids: historical wines, current wines without a barrel, and
' current wines with a barrel. QueryExecuting cancels the base query and fills all three grids
' from one DataSet. Each button sends rows to a matching BdgVino update and reloads the grid or
' grids it changes. It then shows a confirmation and exports the rows it processed to Excel. The
' with-barrel grid always gets its check column added before it is bound, because its update works
' only on checked rows.
Imports Cyrinex.Expertis.Engine.UI
Imports BE = Cyrinex.Expertis.Business.Bodega

Public Class CILotesSinBarrica
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    ''' <summary>
    ''' Passed to every confirmation message, since each of the three handlers ends by exporting to
    ''' Excel.
    ''' </summary>
    Private Const cstrMENSAJE As String = "Los registros tratados se mostrarén en una hoja Excel."

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Loading runs through QueryExecuting instead of a normal search.
        Me.Toolbar.Commands("Search").Visible = Janus.Windows.UI.InheritableBoolean.[False]
    End Sub

    Private Sub cmbUpdateVinosHistoricos_Click(ByVal sender As System.Object, _
                                               ByVal e As System.EventArgs) Handles cmbUpdateVinosHistoricos.Click
        ' With an empty grid the handler stops before any update, message or export.
        If Me.GridVinosHistoricos.RowCount <= 0 Then Exit Sub

        ' The historical update takes no rows from the grid. The table it returns is what gets
        ' exported, while the grid is refilled by a separate read.
        Dim dtDatosExcel As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf BE.BdgVino.UpdateVinosHistoricosSinBarrica, New Object())
        Me.GridVinosHistoricos.DataSource = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf BE.BdgVino.GetVinosHistoricos, New Object())

        ExpertisApp.GenerateMessage("Históricos actualizados.||", MessageBoxButtons.OK, MessageBoxIcon.Information, vbNewLine, Me.cstrMENSAJE)
        Util.DataTableToExcel(dtDatosExcel, Nothing)
    End Sub

    Private Sub cmbUpdateVinosActualesSinBarrica_Click(ByVal sender As System.Object, _
                                               ByVal e As System.EventArgs) Handles cmbUpdateVinosActualesSinBarrica.Click
        If Me.GridVinosActualesSinBarrica.RowCount <= 0 Then Exit Sub

        Dim objVino As New BE.BdgVino
        ' Only the rows edited in the grid are sent and exported. They are taken before the
        ' DataSource is replaced, because the reload below discards the edited table.
        Dim dtDatosExcel As DataTable = CType(Me.GridVinosActualesSinBarrica.DataSource, DataTable).GetChanges
        ExpertisApp.ExecuteTask(Of DataTable)(AddressOf BE.BdgVino.UpdateVinosActualesSinBarrica, dtDatosExcel)
        Me.GridVinosActualesSinBarrica.DataSource = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf BE.BdgVino.GetVinosActualesSinBarrica, New Object())

        'Recargamos el grid de vinos actuales con barrica para que aparezcan los vinos que han perdido el estado de actualizados
        Dim dtVinosActualesConBarrica As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf BE.BdgVino.GetVinosActualesConBarrica, New Object())
        ' The check column is added before binding, so that CheckedRecords can work on the new
        ' data.
        Me.GridVinosActualesConBarrica.AddCheckColumnToDataSource(dtVinosActualesConBarrica, Nothing)
        Me.GridVinosActualesConBarrica.DataSource = dtVinosActualesConBarrica


        ExpertisApp.GenerateMessage("Barricas actualizadas.||", MessageBoxButtons.OK, MessageBoxIcon.Information, vbNewLine, Me.cstrMENSAJE)
        Util.DataTableToExcel(dtDatosExcel, Nothing)
    End Sub

    Private Sub cmbUpdateVinosActualesConBarrica_Click(ByVal sender As System.Object, _
                                               ByVal e As System.EventArgs) Handles cmbUpdateVinosActualesConBarrica.Click
        If Me.GridVinosActualesConBarrica.RowCount <= 0 Then Exit Sub

        ' The checked rows are captured before they are unchecked and the grid is reloaded, so the
        ' export still has them.
        Dim dtDatosExcel As DataTable = Me.GridVinosActualesConBarrica.CheckedRecords
        Dim objVino As New BE.BdgVino

        ExpertisApp.ExecuteTask(Of DataTable)(AddressOf BE.BdgVino.UpdateVinosActualesConBarrica, dtDatosExcel)
        ' The checks are cleared before the grid gets a new DataSource.
        Me.GridVinosActualesConBarrica.UnCheckAllRecords()
        Dim dt As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf BE.BdgVino.GetVinosActualesConBarrica, New Object())
        Me.GridVinosActualesConBarrica.AddCheckColumnToDataSource(dt, Nothing)
        Me.GridVinosActualesConBarrica.DataSource = dt

        ExpertisApp.GenerateMessage("Lotes actualizados.||", MessageBoxButtons.OK, MessageBoxIcon.Information, vbNewLine, Me.cstrMENSAJE)
        Util.DataTableToExcel(dtDatosExcel, Nothing)
    End Sub

    Private Sub CILotesSinBarrica_QueryExecuting(ByVal sender As Object, _
                                                 ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting

        ' Only when no primary object is set yet does the with-barrel grid become it.
        If IsNothing(Me.CIPrimaryObject) Then
            Me.CIPrimaryObject = Me.GridVinosActualesConBarrica
        End If
        Me.RecordsState = RecordsState.Modified
        ' Cancelling stops the base query, and the grids are filled by hand below.
        e.Cancel = True

        'Recargamos la grid de vinos actuales sin barrica para que aparezcan los vinos que han perdido la barrica
        Dim dsVinos As DataSet = ExpertisApp.ExecuteTask(Of Object, DataSet)(AddressOf BE.BdgVino.GetVinosSinLoteActualizado, New Object())

        ' The tables map by position: table 0 goes to the historical grid, table 1 to the grid
        ' without barrel, and table 2 to the grid with barrel.
        Me.GridVinosHistoricos.DataSource = dsVinos.Tables(0)
        Me.GridVinosActualesSinBarrica.DataSource = dsVinos.Tables(1)

        'Recargamos el grid de vinos actuales con barrica para que aparezcan los vinos que han perdido el estado de actualizados
        Me.GridVinosActualesConBarrica.AddCheckColumnToDataSource(dsVinos.Tables(2), Nothing)
        Me.GridVinosActualesConBarrica.DataSource = dsVinos.Tables(2)
    End Sub

End Class
