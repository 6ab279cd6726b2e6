' Lets the user choose one or more albaran records from a grid filtered by number range, date
' range, client and exercise. Each query adds those six bounds as filters, and after each query
' any rows that were checked but are not in the new results are imported back into the grid, so a
' selection survives re-filtering. Accept closes the form only when at least one row is checked
' and then clears blnCancel. Every other way of closing leaves blnCancel True.
Option Compare Text

#Region "Imports"

Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Engine.DA
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI


#End Region

Public Class frmSelectAlbaran
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

#Region "Atributos / Propiedades"

    ''' <summary>
    ''' Starts True so that any close other than a successful Accept reports a cancel.
    ''' </summary>
    Public blnCancel As Boolean = True

#End Region

#Region "Eventos"

    Private Sub btnAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAceptar.Click

        If Me.Grid.CheckedRecordsCount = 0 Then
            ExpertisApp.GenerateMessage("No ha seleccionado ningun Albaran.", MessageBoxButtons.OK, MessageBoxIcon.Information, ExpertisApp.Title)
        Else
            blnCancel = False
        End If

        ' With no rows checked, blnCancel is still True, so the form stays open after the message.
        If Not blnCancel Then Me.Close()

    End Sub

    Private Sub btnCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelar.Click
        Me.Close()
    End Sub

    Private Sub frmSelectAlbaran_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' NAlbaran bounds use String filters, so they compare as text. For example, the range "1"
        ' to "2" also matches "10".
        e.Filter.Add("NAlbaran", Cyrinex.Expertis.Engine.FilterOperator.GreaterThanOrEqual, Me.NAlbaranD.Text, Cyrinex.Expertis.Engine.FilterType.String)
        e.Filter.Add("NAlbaran", Cyrinex.Expertis.Engine.FilterOperator.LessThanOrEqual, Me.NAlbaranH.Text, Cyrinex.Expertis.Engine.FilterType.String)
        e.Filter.Add("FechaAlbaran", Cyrinex.Expertis.Engine.FilterOperator.GreaterThanOrEqual, Me.FechaD.Text, Cyrinex.Expertis.Engine.FilterType.Date)
        e.Filter.Add("FechaAlbaran", Cyrinex.Expertis.Engine.FilterOperator.LessThanOrEqual, Me.FechaH.Text, Cyrinex.Expertis.Engine.FilterType.Date)
        e.Filter.Add("IDCliente", Cyrinex.Expertis.Engine.FilterOperator.Equal, Me.IDCliente.Text, Cyrinex.Expertis.Engine.FilterType.String)
        e.Filter.Add("IDEjercicio", Cyrinex.Expertis.Engine.FilterOperator.Equal, Me.IDEjercicio.Text, Cyrinex.Expertis.Engine.FilterType.String)
    End Sub

    Private Sub frmSelectAlbaran_QueryExecuted(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles MyBase.QueryExecuted
        If Me.Grid.CheckedRecordsCount <> 0 Then
            For Each checkedRow As DataRow In Me.Grid.CheckedRecords.Rows
                ' Rows.Contains with a key value requires the grid's DataTable to have a primary
                ' key, here on IDAlbaran. Without one it throws.
                If Not CType(Me.Grid.DataSource, DataTable).Rows.Contains(checkedRow("IDAlbaran")) Then
                    'Si el registro no esta en la lista de la grid, le hago un importRow
                    CType(Me.Grid.DataSource, DataTable).ImportRow(checkedRow)
                End If
            Next
        End If
    End Sub

    Private Sub frmSelectAlbaran_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sorts the grid by the column at index 6, then by the column at index 0, both ascending.
        ' This depends on the grid's column order.
        Dim col0 As Janus.Windows.GridEX.GridEXColumn = Me.Grid.RootTable.Columns.Item(0)
        Dim col6 As Janus.Windows.GridEX.GridEXColumn = Me.Grid.RootTable.Columns.Item(6)

        Dim skCol6 As New Janus.Windows.GridEX.GridEXSortKey(col6, Janus.Windows.GridEX.SortOrder.Ascending)
        Me.Grid.RootTable.SortKeys.Add(skCol6)

        Dim skCol0 As New Janus.Windows.GridEX.GridEXSortKey(col0, Janus.Windows.GridEX.SortOrder.Ascending)
        Me.Grid.RootTable.SortKeys.Add(skCol0)
    End Sub

#End Region

End Class
