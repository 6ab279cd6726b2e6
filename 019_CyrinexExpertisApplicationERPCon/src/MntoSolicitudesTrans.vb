' Maintains transfer requests: header fields pick the requesting and requested management centres
' and the origin and destination warehouses, and a grid holds the requested lines. On load the
' form fills the line-state value list and adds grid actions. When opened with a parameter
' hashtable, it also starts a new record prefilled from that hashtable. After each navigation a
' business call decides whether the header and line grid become read-only. Grid events copy header
' values into new lines, turn typed item references into IDs and block edits on deleted lines.
' Option Compare Text makes the string comparisons below, including column-key tests,
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Business.TPV
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports System.ComponentModel
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class MntoSolicitudesTrans

    Private Sub LoadEnums()
        ' Binds the line-state enumeration to the EstadoLinea column so stored values display as
        ' enum names.
        enumData.PopulateValueList("enumSTLEstadoLinea", jngLineaTransf.Columns("EstadoLinea"))
    End Sub

    Private Sub LoadToolbarActions()
    End Sub

    Private Sub LoadGridActions()
        ' Each action acts on the grid's current row through the handlers below.
        jngLineaTransf.Actions.Add("Abrir Recepción de Transferencia", AddressOf AccionAbrirAlbTrans, ExpertisApp.GetIcon("xTPVVentas.ico"))
        jngLineaTransf.Actions.Add("Abrir Artículo", AddressOf AccionAbrirArticulo, ExpertisApp.GetIcon("xArticulos.ico"))
    End Sub

    Private Sub LoadParams()
        If Not Me.Params Is Nothing Then
            Dim params As Hashtable = CType(Me.Params, Hashtable)
            ' The new record is created before the header fields are assigned, so the values land
            ' on it rather than on the record being shown.
            Me.NewRow.InvokeOnClick()

            advCentroGestionSolicitado.Text = CStr(params("IDCentroGestion"))
            ' The requester is the operator tied to the current user, looked up by a business task
            ' that takes no input.
            advUsuarioSolicitante.Text = ExpertisApp.ExecuteTask(Of Object, String)(AddressOf Operario.ObtenerIDOperarioUsuario, Nothing)

            jngLineaTransf.Focus()

            ' Params is cleared once consumed, so the hashtable is applied only once.
            Me.Params = Nothing
        End If
    End Sub

    Private Sub AccionAbrirAlbTrans()
        ' Lines with no IdAlbaranTransferencia have no receipt to open and get a warning instead.
        If Length(jngLineaTransf.GetValue("IdAlbaranTransferencia")) > 0 Then
            ExpertisApp.OpenForm("ALBTRANS", _
                                 New FilterItem("IdAlbaranTransferencia", _
                                                jngLineaTransf.GetValue("IdAlbaranTransferencia")))
        Else
            ExpertisApp.GenerateMessage("Esta línea no ha generado una Recepción de Transferencia.", _
                                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub AccionAbrirArticulo()
        If Length(jngLineaTransf.GetValue("IDArticulo")) > 0 Then
            ExpertisApp.OpenForm("MARTICULO", _
                                 New StringFilterItem("IDArticulo", FilterOperator.Equal, jngLineaTransf.GetValue("IDArticulo")))
        End If
    End Sub

    Private Sub BloquearDatos()
        Dim vResultOperador As Boolean = False
        ' A new record has no saved IDSolicitud, so the lock check is skipped and vResultOperador
        ' stays False, leaving everything editable.
        If Me.RecordsState <> Engine.UI.RecordsState.New Then
            vResultOperador = ExpertisApp.ExecuteTask(Of Long, Boolean)(AddressOf SolicitudTransferenciaLinea.BloquearLineas, CLng(CurrentRow("IDSolicitud")))
        End If
        ' The same flag locks the header panel and, below, disables adding and deleting grid
        ' lines, so the header and lines are always locked or unlocked together.
        CommonMembers.BloquearInformacion(PicCabecera, vResultOperador)
        If vResultOperador Then
            jngLineaTransf.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
            jngLineaTransf.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Else
            jngLineaTransf.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
            jngLineaTransf.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        End If
    End Sub

    Private Sub frmMntoSolicitudes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadEnums()
        LoadToolbarActions()
        LoadGridActions()
        ' LoadParams runs last so the new record is created after the value list and grid actions
        ' are in place.
        LoadParams()
    End Sub


    Private Sub MntoSolicitudesTrans_Navigated(ByVal sender As Object, ByVal e As NavigatedEventArgs) Handles MyBase.Navigated
        ' The lock state depends on the record shown, so it is recomputed on every navigation.
        BloquearDatos()
    End Sub


    Private Sub jngLineaTransf_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs) Handles jngLineaTransf.AdvSearchSetPredefinedFilter
        Select Case e.Key
            Case "IDArticulo"
                ' The item lookup in the grid offers only active items.
                e.Filter.Add("Activo", FilterOperator.Equal, True)
        End Select
    End Sub

    Private Sub jngLineaTransf_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngLineaTransf.GotFocus
        With jngLineaTransf
            ' Defaults are read from the header each time the grid gains focus, so a header change
            ' made while the grid keeps focus reaches new lines only after focus returns.
            .Columns("IDCentroGestionOrigen").DefaultValue = advCentroGestionSolicitante.Text
            .Columns("IDCentroGestionDestino").DefaultValue = advCentroGestionSolicitado.Text
            .Columns("IDAlmacenDestino").DefaultValue = advAlmacenDestino.Text
            .Columns("IDAlmacenOrigen").DefaultValue = advAlmacenOrigen.Text
            .Columns("EstadoLinea").DefaultValue = EnumEstadoSolicitudLinea.Nueva
            .Columns("CantidadSolicitada").DefaultValue = 0
            .Columns("StockFisico").DefaultValue = 0
            .Columns("LoteMinimo").DefaultValue = 0
        End With
    End Sub

    Private Sub jngLineaTransf_AddingRecord(ByVal sender As Object, ByVal e As ComponentModel.CancelEventArgs) Handles jngLineaTransf.AddingRecord
        ' This only warns: e.Cancel is not set, so a line with quantity 0 is still added.
        If jngLineaTransf.GetValue("CantidadSolicitada") = 0 Then
            ExpertisApp.GenerateMessage("La Cantidad Solicitada es 0.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub jngLineaTransf_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jngLineaTransf.EditingCell
        With jngLineaTransf
            ' ButtonStyle is a column-wide setting: editing a deleted line removes the column's
            ' button, and the next edit of that lookup column on another line restores the
            ' ellipsis.
            If jngLineaTransf.GetValue("EstadoLinea") = EnumEstadoSolicitudLinea.Eliminada Then
                e.Cancel = True
                .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
            ElseIf e.Column.Key = "IDArticulo" OrElse e.Column.Key = "IDCentroGestionOrigen" _
                    OrElse e.Column.Key = "IDAlmacenOrigen" OrElse e.Column.Key = "IDCentroGestionDestino" OrElse e.Column.Key = "IDAlmacenDestino" Then
                .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.EllipsisButton
            End If
        End With
    End Sub

    Private Sub jngLineaTransf_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles jngLineaTransf.UpdatingCell
        Dim data As AlbaranVentaLinea.DataBuscarArt
        Select Case e.Column.Key
            Case "IDArticulo"
                ' The typed reference goes through BuscarArticulo, and the cell keeps the
                ' IDArticulo it returns instead of the raw text.
                Dim strRef As String = e.Value
                data = ExpertisApp.ExecuteTask(Of String, AlbaranVentaLinea.DataBuscarArt) _
                                            (AddressOf AlbaranVentaLinea.BuscarArticulo, strRef)
                e.Value = data.IDArticulo
        End Select
    End Sub

    Private Sub advAlmacenDestino_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles advAlmacenDestino.SetPredefinedFilter
        ' Destination warehouses are limited to the requested centre; with no centre chosen, the
        ' lookup is unfiltered.
        If Length(advCentroGestionSolicitado.Value) > 0 Then
            e.Filter.Add("IDCentroGestion", FilterOperator.Equal, advCentroGestionSolicitado.Value)
            e.ForcePredefinedFilter = True
        End If
    End Sub

    Private Sub advAlmacenOrigen_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles advAlmacenOrigen.SetPredefinedFilter
        ' Origin warehouses are limited to the requesting centre in the same way.
        If Length(advCentroGestionSolicitante.Value) > 0 Then
            e.Filter.Add("IDCentroGestion", FilterOperator.Equal, advCentroGestionSolicitante.Value)
            e.ForcePredefinedFilter = True
        End If
    End Sub

End Class
