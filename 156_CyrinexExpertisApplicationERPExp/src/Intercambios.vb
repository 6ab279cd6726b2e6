Option Compare Text

Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Negocio
Imports Janus.Windows.GridEX

Public Class Intercambios
    Inherits MntoExpediciones

    Private WithEvents mGrid As GridEX

    Private Sub Intercambios_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setup runs only at run time, so the designer never adds columns or queries data.
        If MyBase.DesignMode = False Then
            ViewName = "frmMntoExpedicionesIntercambios"
            mGrid = Grid
            ' Selected rows take the plain row colours, so selection does not paint over the
            ' exchange and home delivery highlights.
            mGrid.SelectedFormatStyle.BackColor = mGrid.RootTable.RowFormatStyle.BackColor
            mGrid.SelectedFormatStyle.ForeColor = mGrid.RootTable.RowFormatStyle.ForeColor
            Dim oColumn As GridEXColumn
            oColumn = Grid.Columns.Add("EntregaDomicilio", Janus.Windows.GridEX.ColumnType.Checkbox)
            oColumn.Caption = ExpertisApp.Traslate("Entrega a Domicilio")
            oColumn.Visible = True

            oColumn = Grid.Columns.Add("Prioridad", Janus.Windows.GridEX.ColumnType.Text)
            oColumn.Caption = ExpertisApp.Traslate("Prioridad")
            ' Grid rows are sorted by priority, highest first.
            Grid.RootTable.SortKeys.Add(oColumn, Janus.Windows.GridEX.SortOrder.Descending)
            oColumn.Visible = True
            EnumData.PopulateValueList(GetType(enumpvcPrioridad), oColumn)

            ' The priority column is placed right after IDCliente, which must already exist in the
            ' grid.
            oColumn.Position = Grid.Columns("IDCliente").Position + 1
            oColumn = Grid.Columns.Add("Direccion", Janus.Windows.GridEX.ColumnType.Text)
            oColumn.Caption = ExpertisApp.Traslate("Direccion")
            oColumn.Visible = False

            oColumn = Grid.Columns.Add("Intercambio", Janus.Windows.GridEX.ColumnType.Checkbox)
            oColumn.Caption = ExpertisApp.Traslate("Intercambio")
            oColumn.Visible = True

            ' The style keys match the keys that mGrid_FormattingRow looks up by name.
            Dim style1 As New Janus.Windows.GridEX.GridEXFormatStyle
            style1.Key = "Intercambio"
            style1.BackColor = System.Drawing.Color.GreenYellow

            Dim style2 As New Janus.Windows.GridEX.GridEXFormatStyle
            style2.Key = "EntregaDomicilio"
            style2.BackColor = System.Drawing.Color.Gold

            Grid.FormatStyles.Add(style1)
            Grid.FormatStyles.Add(style2)

            Me.cbxIntercambio.DataSource = New EnumData("enumBoolean")
            Me.cbxConfirmado.Value = 1

            Me.cbxIntercambio.Value = 2

            ' obtengo el almacen del tpv
            Dim strTPV As String = System.Environment.MachineName()
            ' The machine name is matched against IDTPV. Only the first centre and its first
            ' warehouse are used; with no match the warehouse box is left as it was.
            Dim be As New Cyrinex.Expertis.Engine.BE.DataEngine
            Dim tbCC As DataTable = be.Filter("tbPCCentroGestion", New StringFilterItem("IDTPV", strTPV), , "IDCentroGestion")

            If tbCC.Rows.Count > 0 Then
                Dim tbAlm As DataTable = New Almacen().Filter(New StringFilterItem("IDCentroGestion", tbCC.Rows(0)!IDCentroGestion), , "IDAlmacen")
                If tbAlm.Rows.Count > 0 Then
                    Me.AdvIDAlmacen.Text = tbAlm.Rows(0)!IDAlmacen
                End If
            End If
        End If
    End Sub

    Private Sub Intercambios_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        If cbxIntercambio.Value <> enumBoolean.Todos Then
            e.Filter.Add("Intercambio", FilterOperator.Equal, cbxIntercambio.Value)
        End If
    End Sub

    Private Sub mGrid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles mGrid.EditingCell
        ' Priority is display-only here because editing is cancelled for that column.
        If e.Column.Key = "Prioridad" Then
            e.Cancel = True
        End If
    End Sub

    Private Sub mGrid_FormattingRow(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles mGrid.FormattingRow
        ' Exchange takes precedence, so a row flagged for both gets the exchange colour. Rows with
        ' neither flag keep the default style.
        If e.Row.Cells("Intercambio").Value = True Then
            e.Row.RowStyle = mGrid.FormatStyles("Intercambio")
        ElseIf e.Row.Cells("EntregaDomicilio").Value = True Then
            e.Row.RowStyle = mGrid.FormatStyles("EntregaDomicilio")
        End If
    End Sub

End Class
