' Lists delivery-note lines in a grid, filtered by article, warehouse, customer, delivery note,
' date range and posting state, and lets the user post or unpost the checked lines or open the
' related customer, article or delivery note. On load, LoadERPData must run before LoadEnums,
' because the multiple-accounting flag it reads decides which posting states the combo offers.
' Posting opens a simulation form and reruns the query when that form closes. Unposting shows a
' modal dialog and reruns the query only when it returns OK. Every query run unchecks all records
' before it rebuilds the filter.
Option Compare Text
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Enumeraciones
Imports Cyrinex.Expertis.Engine.UI


Public Class CIContaAV

    ''' <summary>
    ''' Stays False until LoadERPData fills it, so LoadEnums must not be called before LoadERPData.
    ''' </summary>
    Protected mblnContabilidadMultiple As Boolean

    Protected Const cnABRIR_ARTICULO As String = "Abrir Artículo"
    Protected Const cnABRIR_ALBARAN As String = "Abrir Albarán"
    Protected Const cnABRIR_CLIENTE As String = "Abrir Cliente"

    Protected Const cnCONTABILIZAR As String = "Contabilizar"
    Protected Const cnDESCONTABILIZAR As String = "Descontabilizar"

    Protected Overridable Sub CIContaAV_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The designer skips data loading. At run time the order matters: the flag, then the
        ' enums, then the actions, then the initial filter value.
        If Not Me.DesignMode Then
            LoadERPData()
            LoadEnums()

            LoadFormActions()
            LoadGridActions()

            LoadInitFilterCriteria()
        End If
    End Sub

    Protected Overridable Sub LoadEnums()
        Me.cboContabilizado.DataSource = Cyrinex.Expertis.Engine.UI.EnumData.EnumView("enumContabilizadoTodos")
        If Not Me.mblnContabilidadMultiple Then
            ' Without multiple accounting, the combo's entries with Value 2 and 3 are hidden. The
            ' filter repeats the Name condition so that only enumContabilizadoTodos rows stay
            ' visible.
            CType(Me.cboContabilizado.DataSource, DataView).RowFilter = "Name = 'enumContabilizadoTodos' AND Value <> " & CStr(3) & " AND Value <> " & CStr(2)
        End If
        EnumData.PopulateValueList("enumContabilizado", Me.Grid.Columns.Item("Contabilizado"))
        EnumData.PopulateValueList("enumavlEstadoFactura", Me.Grid.Columns.Item("EstadoFactura"))
        EnumData.PopulateValueList("enumavlEstadoStock", Me.Grid.Columns.Item("EstadoStock"))
    End Sub


    Protected Overridable Sub LoadERPData()
        Dim objPar As New Parametro()
        mblnContabilidadMultiple = objPar.ContabilidadMultiple()
    End Sub

    Protected Overridable Sub LoadFormActions()
        Me.FormActions.Add(cnCONTABILIZAR, AddressOf AccionContabilizar)
        Me.FormActions.Add(cnDESCONTABILIZAR, AddressOf AccionDescontabilizar)
    End Sub

    Protected Overridable Sub LoadGridActions()
        Me.Grid.Actions.Add(cnABRIR_CLIENTE, AddressOf AccionVerCliente, ExpertisApp.GetIcon("xClientes.ico", Nothing))
        Me.Grid.Actions.Add(cnABRIR_ARTICULO, AddressOf AccionVerArticulo, ExpertisApp.GetIcon("xArticulos.ico", Nothing))
        Me.Grid.Actions.Add(cnABRIR_ALBARAN, AddressOf AccionVerAlbaran, ExpertisApp.GetIcon("xAlbaranVenta.ico", Nothing))
    End Sub

    Protected Overridable Sub LoadInitFilterCriteria()
        ' Used both on load and by FilterCleared, so both start from the combo entry whose value
        ' is 0.
        Me.cboContabilizado.Value = 0
    End Sub

    Protected Overridable Sub AccionContabilizar()
        If Me.Grid().CheckedRecordsCount > 0 Then
            ' Keeps checked rows that are pending invoicing, have stock delivered and are not yet
            ' posted. Each IsNull test comes before its comparison, so AndAlso never compares a
            ' DBNull value.
            Dim CheckedRows As List(Of DataRow) = (From DataRow As DataRow In Me.Grid.CheckedRecords _
                Where DataRow.IsNull("EstadoFactura") = False AndAlso DataRow("EstadoFactura") = enumavlEstadoFactura.Pendiente _
                AndAlso DataRow.IsNull("EstadoStock") = False AndAlso DataRow("EstadoStock") = enumavlEstadoStock.StockEntregado _
                AndAlso DataRow.IsNull("Contabilizado") = False AndAlso DataRow("Contabilizado") <> enumContabilizado.Contabilizado).ToList
            If CheckedRows.Count = 0 Then
                Dim msgErr As String
                msgErr = "No hay líneas para contabilizar."
                ExpertisApp.GenerateMessage(msgErr, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Else
                ' Mostramos el formulario de Simulación Contable
                Dim intLineas As Integer() = New Integer() {}
                For Each row As DataRow In CheckedRows
                    ' Grows the array by one slot per row. For three rows the length goes 1, 2, 3,
                    ' and each IDLineaAlbaran is written into the new last slot in row order.
                    ' Duplicate IDs are not removed here.
                    ReDim Preserve intLineas(intLineas.Length)
                    intLineas(intLineas.Length - 1) = row("IDLineaAlbaran")
                Next

                ' Passes the collected line IDs to the simulation form, together with the posting
                ' type that form should simulate.
                Dim SimulInfo As New DataSimulacionContableInfoAV(CType(enumTipoContabilizacion.AlbaranVenta, enumTipoContabilizacion), intLineas)
                SimulInfo.Caption = "Simulación Contable - ALBARAN VENTA -"


                Dim frmSimulacion As Form = Engine.UI.ExpertisApp.OpenForm("CISIMUCONT", Nothing, SimulInfo, Me)
                ' The query reruns when the simulation form closes, however the user leaves it, so
                ' the grid shows the new posting state.
                AddHandler frmSimulacion.Closed, AddressOf FrmActionClosed
            End If
        Else
            Dim msgErr As String
            msgErr = "No hay líneas para contabilizar."
            ExpertisApp.GenerateMessage(msgErr, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End If
    End Sub

    Protected Overridable Sub FrmActionClosed(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Detaches the handler so each opened simulation form triggers exactly one refresh.
        RemoveHandler CType(sender, Form).Closed, AddressOf FrmActionClosed
        Me.Execute()
    End Sub

    Protected Overridable Sub AccionDescontabilizar()
        If Me.Grid().CheckedRecordsCount > 0 Then
            ' Uses the same invoice and stock conditions as posting, but requires a posting state
            ' other than NoContabilizado. Only the distinct IDLineaAlbaran values are projected,
            ' so a repeated ID reaches the dialog once.
            Dim ColAlbaran As List(Of Object) = (From DataRow As DataRow In Me.Grid.CheckedRecords _
                Where DataRow.IsNull("EstadoFactura") = False AndAlso DataRow("EstadoFactura") = enumavlEstadoFactura.Pendiente _
                AndAlso DataRow.IsNull("EstadoStock") = False AndAlso DataRow("EstadoStock") = enumavlEstadoStock.StockEntregado _
                AndAlso DataRow.IsNull("Contabilizado") = False AndAlso DataRow("Contabilizado") <> enumContabilizado.NoContabilizado _
                Select DataRow("IDLineaAlbaran")).Distinct.ToList
            If ColAlbaran.Count = 0 Then
                ExpertisApp.GenerateMessage("No hay líneas para Descontabilizar.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Else
                Dim frm As New frmDescontabilizarAlb
                frm.LineasAlbaran = ColAlbaran
                frm.TipoCircuito = Circuito.Venta
                ' The dialog is modal. A result other than OK leaves the grid as it was.
                If frm.ShowDialog() = DialogResult.OK Then
                    Execute()
                End If
            End If
        Else
            ExpertisApp.GenerateMessage("No hay líneas para descontabilizar.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End If
    End Sub

    Protected Overridable Sub AccionVerCliente()
        If Length(Me.Grid.Value("IDCliente")) > 0 Then
            Dim frmName As String = "MCLIENTE"
            ' Closing an already open customer form first makes the reopened form apply the
            ' current row's filter.
            If ExpertisApp.IsFormOpen(frmName) Then
                ExpertisApp.CloseForm(frmName)
            End If
            ExpertisApp.OpenForm(frmName, New StringFilterItem("IDCliente", Me.Grid.Value("IDCliente")), Nothing, Nothing)
        End If
    End Sub

    Protected Overridable Sub AccionVerArticulo()
        Dim frmName As String = "MARTICULO"
        If Length(Me.Grid.GetValue("IDArticulo")) > 0 Then
            If ExpertisApp.IsFormOpen(frmName) Then
                ExpertisApp.CloseForm(frmName)
            End If
            ExpertisApp.OpenForm(frmName, New StringFilterItem("IDArticulo", Me.Grid.GetValue("IDArticulo")), Nothing, Nothing)
        End If
    End Sub

    Protected Overridable Sub AccionVerAlbaran()
        Dim frmName As String = "MALB"
        If Length(Me.Grid.GetValue("IDAlbaran")) > 0 Then
            If ExpertisApp.IsFormOpen(frmName) Then
                ExpertisApp.CloseForm(frmName)
            End If
            ' IDAlbaran is filtered as a number, matching the Number filter type used for it in
            ' the query.
            ExpertisApp.OpenForm(frmName, New NumberFilterItem("IDAlbaran", Me.Grid.GetValue("IDAlbaran")), Nothing, Nothing)
        End If
    End Sub

    Protected Overridable Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        ' Only the check column stays editable. Edits in every other cell are cancelled and its
        ' button is hidden.
        If e.Column.Key <> "Expertis.Check" Then
            e.Cancel = True
            e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
        End If
    End Sub

    Protected Overridable Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles Grid.FormattingRow
        ' Nz turns a null state into NoContabilizado, so such rows keep normal formatting. A row
        ' with its own style gets bold text; otherwise it takes the grid's "Contabilizado" format
        ' style.
        If Nz(e.Row.Cells("Contabilizado").Value, enumContabilizado.NoContabilizado) <> enumContabilizado.NoContabilizado Then
            If e.Row.RowStyle IsNot Nothing Then
                e.Row.RowStyle.FontBold = Janus.Windows.GridEX.TriState.True
            Else
                e.Row.RowStyle = Me.Grid.FormatStyles.Item("Contabilizado")
            End If
        End If
    End Sub

    Protected Overridable Sub CIContaAV_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) Handles Me.QueryExecuting
        If Me.Grid.CheckedRecordsCount > 0 Then
            ' Clears checks before requerying so that earlier selections do not apply to the new
            ' result rows.
            Me.UnCheckAllRecords()
        End If
        e.Filter.Add("IDArticulo", FilterOperator.Equal, Me.advArticulo.Value, FilterType.String)
        e.Filter.Add("IDAlmacen", FilterOperator.Equal, Me.AdvIDAlmacen.Value, FilterType.String)
        e.Filter.Add("IDCliente", FilterOperator.Equal, Me.AdvIdCliente.Value, FilterType.String)
        e.Filter.Add("IDAlbaran", FilterOperator.Equal, Me.AdvIDAlbaran.Value, FilterType.Number)
        ' The two FechaAlbaran entries form an inclusive date range, from FechaAlbaranDesde to
        ' FechaAlbaranHasta.
        e.Filter.Add("FechaAlbaran", FilterOperator.GreaterThanOrEqual, Me.FechaAlbaranDesde.Value, FilterType.Date)
        e.Filter.Add("FechaAlbaran", FilterOperator.LessThanOrEqual, Me.FechaAlbaranHasta.Value, FilterType.Date)
        If Me.cboContabilizado.Value <> enumContabilizadoTodos.Todos Then
            e.Filter.Add("Contabilizado", FilterOperator.Equal, Me.cboContabilizado.Value, FilterType.Number)
        End If
    End Sub

    Protected Overridable Sub CIContaAV_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        Me.LoadInitFilterCriteria()
    End Sub

End Class
