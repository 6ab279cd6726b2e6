' Drives the source and destination deposit grids of a cellar operation control. CambioIDDeposito
' reacts to a deposit change in either grid: it gathers the row's values, has
' BdgGeneral.CambioDatosDeposito recompute them through ExpertisApp.ExecuteTask, and writes the
' result back, reshaping article drop-downs according to ClaseOperacion. Source-grid handlers
' route article edits and, for Descarga, chain cancel checks before a record is saved, while
' destination-grid handlers narrow advanced-search filters and delegate record adding. CurrentRow
' must already carry IDTipoOperacion before any deposit change is processed.
Option Compare Text
Option Strict Off
Option Explicit On
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Application.ERP.Bodega.BdgArticulo.BdgArticulo
Imports System.ComponentModel
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Global
Imports Janus.Windows.GridEX


Partial Public Class BdgCtrlOperacion
    Inherits System.Windows.Forms.UserControl

#Region "Propiedades"

#Region "Métodos públicos"

    ''' <summary>
    ''' The sender is told apart from the two grids only by its Name, and its members are reached
    ''' late-bound, so any object with matching GetValue, SetValue, Columns and Name members is
    ''' accepted.
    ''' </summary>
    Public Overridable Sub CambioIDDeposito(ByVal sender As Object)
        ' Without an operation type the method stops after the message, before any grid value is
        ' read or written.
        If Length(Me.CurrentRow("IDTipoOperacion")) = 0 Then
            Expertis.Engine.UI.ExpertisApp.GenerateMessage("Debe indicar el Tipo de Operación.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        ElseIf (sender.name = Me.GrdOperacionDestino.Name) Then
            ' For Descarga on the destination grid, the destination total is reset to zero and
            ' totals are recalculated before the new deposit's data is loaded.
            Select Case Me.ClaseOperacion
                Case BdgClaseOperacion.Descarga
                    Me.NtbTotalDestino.Value = 0
                    CalcularTotales()
            End Select
        End If

        Dim data As New BdgGeneral.DataOperacionDeposito
        data.IDDeposito = sender.GetValue("IDDeposito")
        data.IDTipoOperacion = CurrentRow("IDTipoOperacion")
        ' Article, description and unit are copied only when the cell is non-empty, so blank cells
        ' leave those fields unset on the request.
        If Length(sender.GetValue("IDArticulo")) > 0 Then data.IDArticulo = Nz(sender.GetValue("IDArticulo"), String.Empty)
        If Length(sender.GetValue("DescArticulo")) > 0 Then data.DescArticulo = Nz(sender.GetValue("DescArticulo"), String.Empty)
        If Length(sender.GetValue("IdUDMedida")) > 0 Then data.IDUDMedida = Nz(sender.GetValue("IdUDMedida"), String.Empty)
        data.Ocupacion = Nz(sender.GetValue("Ocupacion"), 0)

        If sender.name = Me.GrdOperacionOrigen.Name Then
            ' Pending total minus the deposit's occupation, taken as absolute, e.g. pending 500
            ' and occupation 200 give 300, while occupation 700 gives 200.
            data.TotalPendiente = Math.Abs(Me.NtbTotalPendiente.Value - data.Ocupacion)

        ElseIf sender.name = Me.GrdOperacionDestino.Name Then
            ' Carga sends the destination quantity as both current and original; Descarga sends
            ' only the original, leaving Cantidad for the task to fill.
            Select Case Me.ClaseOperacion
                Case BdgClaseOperacion.Carga
                    data.Cantidad = Nz(GrdOperacionDestino.GetValue("Cantidad"), 0)
                    data.CantidadOriginal = data.Cantidad
                    data.TotalPendiente = Me.NtbTotalPendiente.Value

                Case BdgClaseOperacion.Descarga
                    data.CantidadOriginal = Nz(GrdOperacionDestino.GetValue("Cantidad"), 0)
                    data.TotalPendiente = Me.NtbTotalPendiente.Value

            End Select

            Dim dr As DataRowView
            ' The source row is the selected one when the grid has a current row, otherwise the
            ' first row if the grid has records; if neither holds, dr stays Nothing and Origen is
            ' not sent.
            If Not Me.GrdOperacionOrigen.SelectedItems Is Nothing AndAlso Me.GrdOperacionOrigen.SelectedItems.Count > 0 AndAlso Me.GrdOperacionOrigen.Row > -1 Then
                dr = Me.GrdOperacionOrigen.SelectedItems(0).GetRow.DataRow
            ElseIf General.GridWithRegs(GrdOperacionOrigen) Then
                dr = Me.GrdOperacionOrigen.GetRow(0).DataRow
            End If
            If Not dr Is Nothing Then
                data.Origen = New BdgGeneral.DataOperacionDeposito
                data.Origen.IDArticulo = dr.Row("IDArticulo")
                data.Origen.DescArticulo = dr.Row("DescArticulo")
                data.Origen.IDUDMedida = dr.Row("IDUDMedida")
                data.Origen.IDBarrica = Nz(dr.Row("IDBarrica"), String.Empty)
            End If
        End If

        ' The task returns a data object that replaces the request, and every later write reads
        ' from that result.
        data = ExpertisApp.ExecuteTask(Of BdgGeneral.DataOperacionDeposito, BdgGeneral.DataOperacionDeposito)(AddressOf BdgGeneral.CambioDatosDeposito, data)

        If sender.name = Me.GrdOperacionDestino.Name Then
            ' The destination's ArticuloPresente list is rebound to the source plan rows returned
            ' by the task.
            sender.Columns("ArticuloPresente").DropDown.SetDataBinding(data.dtOperacionVinoPlanOrigen, Nothing)
        ElseIf sender.name = Me.GrdOperacionOrigen.Name Then
            Select Case Me.ClaseOperacion
                Case BdgClaseOperacion.Carga
                    ' In Carga the source article is typed freely and ArticuloPresente offers the
                    ' list; in Descarga IDArticulo itself becomes an autocomplete bound to the
                    ' ArticuloVino drop-down.
                    Me.GrdOperacionOrigen.Columns("IDArticulo").EditType = EditType.TextBox
                    Me.GrdOperacionOrigen.Columns("ArticuloPresente").EditType = EditType.AutoComplete
                    Me.GrdOperacionOrigen.Columns("ArticuloPresente").DropDown.SetDataBinding(data.dtOperacionVinoPlanOrigen, Nothing)

                Case BdgClaseOperacion.Descarga
                    Me.GrdOperacionOrigen.Columns("IDArticulo").EditType = EditType.AutoComplete
                    Me.GrdOperacionOrigen.Columns("IDArticulo").DropDown = GrdOperacionOrigen.DropDowns("ArticuloVino")
                    Me.GrdOperacionOrigen.Columns("IDArticulo").DropDown.SetDataBinding(data.dtOperacionVinoPlanOrigen, Nothing)

            End Select
        End If

        sender.SetValue("Capacidad", data.Capacidad)
        sender.SetValue("IDUDDeposito", data.IDUDDeposito)
        sender.SetValue("Cantidad", data.Cantidad)
        sender.SetValue("QDeposito", data.QDeposito)
        sender.SetValue("Litros", data.Litros)
        sender.SetValue("IDBarrica", data.IDBarrica)
        sender.SetValue("IDArticulo", data.IDArticulo)
        sender.SetValue("DescArticulo", data.DescArticulo)
        sender.SetValue("IDUDMedida", data.IDUDMedida)
        sender.SetValue("Ocupacion", data.Ocupacion)
        sender.SetValue("Lote", data.Lote)

        ' Fecha is written only when the grid has that column, and IDVino only in Descarga.
        If sender.Columns.contains("Fecha") Then sender.SetValue("Fecha", data.FechaVino)
        Select Case Me.ClaseOperacion
            Case BdgClaseOperacion.Descarga
                sender.SetValue("IDVino", data.IDVino)
        End Select

        Select Case sender.name
            Case Me.GrdOperacionOrigen.Name
                ' Guid.Empty means the task found no wine, so the selection handlers are skipped.
                If Not data.IDVino.Equals(Guid.Empty) Then Me.VinoOrigenSeleccionado(data.IDVino, Me.GrdOperacionOrigen)
            Case Me.GrdOperacionDestino.Name
                If Not data.IDVino.Equals(Guid.Empty) Then Me.VinoDestinoSeleccionado(data.IDVino, Me.GrdOperacionDestino)
        End Select
    End Sub

#End Region

#End Region

#Region "Metodos protegidos"

#Region "Métodos de eventos de controles"

#Region "Grid Origen"

    Protected Overridable Sub GrdOperacionOrigen_CellValueChanged(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GrdOperacionOrigen.CellValueChanged
        Select Case e.Column.Key
            ' Both article columns go through the same handler.
            Case "ArticuloPresente", "IDArticulo"
                CellValueChangedIDArticulo(sender, e)
        End Select
    End Sub

    Protected Overridable Sub GrdOperacionOrigen_UpdatingRecord(ByVal sender As Object, ByVal e As CancelEventArgs) Handles GrdOperacionOrigen.UpdatingRecord
        Select Case Me.ClaseOperacion
            Case BdgClaseOperacion.Descarga
                ' Each check runs only if the ones before it did not cancel, so the first failing
                ' check decides and the later task calls are skipped.
                If Not e.Cancel Then e.Cancel = CancelArticuloVino(CType(sender, Expertis.Engine.UI.Grid))
                If Not e.Cancel Then e.Cancel = CancelVinoRepetidoGrid(CType(sender, Expertis.Engine.UI.Grid), sender.value("IDVino"))
                If Not e.Cancel Then e.Cancel = CancelCantidad(CType(sender, Expertis.Engine.UI.Grid))
                If Not e.Cancel Then e.Cancel = CancelFechaOperacion(CType(sender, Expertis.Engine.UI.Grid))
        End Select
    End Sub

    Protected Overridable Function CancelArticuloVino(ByVal grd As Expertis.Engine.UI.Grid) As Boolean
        ' Length is used as a Boolean, so any non-zero length passes; with an empty article the
        ' function returns the default False and does not cancel.
        If Length(grd.GetValue("IDArticulo")) Then
            Return Not ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf BdgVino.ValidarArticuloVino, grd.GetValue("IDArticulo"))
        End If
    End Function

    ''' <summary>
    ''' Cancels only on a missing, null or zero quantity; any other value, including a negative one,
    ''' returns the default False.
    ''' </summary>
    Protected Overridable Function CancelCantidad(ByVal grd As Expertis.Engine.UI.Grid) As Boolean
        Dim qty As Object = grd.GetValue("Cantidad")
        If qty Is Nothing OrElse IsDBNull(qty) Then
            Return True
        ElseIf qty = 0 Then
            Return True
        End If
    End Function

    Protected Overridable Sub GrdOperacionOrigen_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles GrdOperacionOrigen.UpdatingCell
    End Sub

#End Region

#Region "Grid Destino"

    Protected Overridable Sub GrdOperacionDestino_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Expertis.Engine.UI.GridAdvSearchFilterEventArgs) Handles GrdOperacionDestino.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "IDDeposito"
                Dim td As Integer = GetTipoDepositoDestinoPorTipoOperacion()
                ' A result of -1 leaves the deposit search without a TipoDeposito restriction.
                If td <> -1 Then e.Filter.Add("TipoDeposito", td)
            Case "IDEstructura"
                ' The structure search is limited to the destination row's article only when one
                ' is set.
                If Length(Me.GrdOperacionDestino.GetValue("IDArticulo")) > 0 Then
                    e.Filter.Add("IDArticulo", Me.GrdOperacionDestino.GetValue("IDArticulo"))
                End If
        End Select
    End Sub

    Protected Overridable Sub GrdOperacionDestino_AddingRecord(ByVal sender As Object, ByVal e As CancelEventArgs) Handles GrdOperacionDestino.AddingRecord
        ' Destination record adding shares the common origin/destination routine.
        AddingRecordOrigenDestino(sender, e)
    End Sub

#End Region

#End Region

#End Region


End Class
