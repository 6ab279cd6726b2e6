' Handles the events of a multi-tab TPV cash-count form. It resets every tab's filters, switches
' the active grid, filter panel and toolbar commands when the tab changes, and fills or blocks
' report filters. It also reloads machine, closure and summary data when a date, management centre
' or TPV filter changes. Most filter handlers first refresh dependent data (LoadMaquinas,
' LoadComboCierres, LoadComboCierresMovCaja, LoadCajaTPV) and then hand the value to
' pasarFechaDesde, pasarFechaHasta or pasarCentroGestion. MStrCentroGest is shared state that
' presets the three centre fields on filter reset. Option Compare Text makes the string
' comparisons here, such as tab keys and report aliases, case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.UI

Partial Public Class CIArqueoCajaTPV
    Inherits CIMntoBase

#Region "Arqueo Caja TPv Tab Res. Eco"

    ''' <summary>
    ''' Does extra work only when the summary tab is active. The caja is loaded first, then the
    ''' closure combo, then the summary totals are recalculated from them. Queries run on other tabs
    ''' get nothing extra here.
    ''' </summary>
    Protected Overridable Sub CIArqueoCajaTPV_QueryExecuted(ByVal sender As Object, ByRef e As QueryExecutedEventArgs) Handles Me.QueryExecuted

        If tbCtlArqueo.SelectedTab.Key = "tbResumenEco" Then
            LoadCajaTPV()
            ' Keeps the user's closure across the query: a CmbCierres value of "5" reloads with
            ' LoadComboCierres(5), while an empty combo reloads with -1, the same value every
            ' other caller in this file passes.
            If Length(CmbCierres.Value) > 0 Then
                LoadComboCierres(CInt(CmbCierres.Value))
            Else
                LoadComboCierres(-1)
            End If
            CalcularCantidadesResumen()
            MostrarMarcaCierre()
            ' Leaves the summary grid with all its groups collapsed after each query.
            GrdAlbaranesRes.CollapseGroups()
        End If


    End Sub

    ''' <summary>
    ''' Resets the filters of every tab at once, not just the visible one. Each of the three centre
    ''' fields is refilled from MStrCentroGest. When that value is non-empty, the field is locked
    ''' (no search button, read-only), so the user cannot move to another centre. The lock is
    ''' applied here and is not lifted anywhere in this file.
    ''' </summary>
    Protected Overridable Sub CIArqueoCajaTPV_FilterCleared(ByVal sender As Object, ByVal e As EventArgs) Handles Me.FilterCleared

        AdvCentroGestion.Value = MStrCentroGest
        AdvCentroGestion.Text = MStrCentroGest
        If Len(MStrCentroGest) > 0 Then
            AdvCentroGestion.ButtonStyle = Janus.Windows.GridEX.EditControls.EditButtonStyle.NoButton
            AdvCentroGestion.ReadOnly = True
        End If
        ' Ticket dates default to a single-day range on today's date.
        ClbFechaAlbDesde.Value = Today.Date
        ClbFechaAlbHasta.Value = Today.Date
        CmbTPV.Value = Nothing
        CmbTPV.Text = String.Empty
        ' Empties the existing TPV table instead of replacing the DataSource. The combo stays
        ' bound but shows no machines until a centre handler loads new ones. The DataSource must
        ' be a DataTable for this cast.
        If Not CmbTPV.DataSource Is Nothing Then
            CType(CmbTPV.DataSource, DataTable).Rows.Clear()
        End If

        ' Movement-tab filters get the same treatment: today's dates, no operator, and the centre
        ' preset and locked from MStrCentroGest.
        ClbFechaApunteDesde.Value = Today.Date
        ClbFechaApunteHasta.Value = Today.Date
        AdvOperarioMovCaja.Value = Nothing
        AdvOperarioMovCaja.Text = String.Empty
        AdvCentroGestMovCaja.Value = MStrCentroGest
        AdvCentroGestMovCaja.Text = MStrCentroGest
        If Len(MStrCentroGest) > 0 Then
            AdvCentroGestMovCaja.ButtonStyle = Janus.Windows.GridEX.EditControls.EditButtonStyle.NoButton
            AdvCentroGestMovCaja.ReadOnly = True
        End If

        ' Invoiced-sales filters are reset the same way, and their TPV, article, type and family
        ' selections are cleared.
        ClbFechaFacturaDesde.Value = Today.Date
        ClbFechaFacturaHasta.Value = Today.Date
        AdvCentroGestVentasFact.Value = MStrCentroGest
        AdvCentroGestVentasFact.Text = MStrCentroGest
        If Len(MStrCentroGest) > 0 Then
            AdvCentroGestVentasFact.ButtonStyle = Janus.Windows.GridEX.EditControls.EditButtonStyle.NoButton
            AdvCentroGestVentasFact.ReadOnly = True
        End If
        CmbTPVVentasFact.Value = Nothing
        CmbTPVVentasFact.Text = String.Empty
        AdvArticuloVentasFact.Value = Nothing
        AdvArticuloVentasFact.Text = String.Empty
        AdvTipoVentasFact.Value = Nothing
        AdvTipoVentasFact.Text = String.Empty
        AdvFamiliaVentasFact.Value = Nothing
        AdvFamiliaVentasFact.Text = String.Empty

        If Not CmbTPVVentasFact.DataSource Is Nothing Then
            CType(CmbTPVVentasFact.DataSource, DataTable).Rows.Clear()
        End If

        ' The Facturado filter, which only the tbVentasAlb tab shows, goes back to 0.
        CmbFacturado.Value = 0

    End Sub

    ''' <summary>
    ''' Works in two passes: first it hides every tab-specific command, then it shows only those for
    ''' the selected tab. A new tab-specific command must be added to both passes, or it stays
    ''' visible on tabs where it does not belong.
    ''' </summary>
    Protected Overridable Sub tbCtlArqueo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbCtlArqueo.Click

        ' The Print bar may have no child commands, so index 0 is touched only when at least one
        ' exists.
        If Me.UiCommandManager1.CommandBars(0).Commands("Print").Commands.Count > 0 Then
            Me.UiCommandManager1.CommandBars(0).Commands("Print").Commands(0).Visible = Janus.Windows.UI.InheritableBoolean.False
        End If

        Me.UiCommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Arqueo: Cierre").Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.UiCommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Deshacer Arqueo").Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.UiCommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Arqueo: Saldo Final").Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.UiCommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Eliminar Ventas aparcadas").Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.UiCommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Cambiar Contador").Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.UiCommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Generar Factura").Visible = Janus.Windows.UI.InheritableBoolean.False

        ' Each case also sets CIPrimaryObject to the tab's own grid and shows exactly one of the
        ' four filter panels, bringing it to the front. Panels that share a position then cannot
        ' hide one another.
        Select Case tbCtlArqueo.SelectedTab.Key
            Case "tbResumenEco"
                If Me.UiCommandManager1.CommandBars(0).Commands("Print").Commands.Count > 0 Then
                    Me.UiCommandManager1.CommandBars(0).Commands("Print").Commands(0).Visible = Janus.Windows.UI.InheritableBoolean.True
                End If
                Me.UiCommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Arqueo: Cierre").Visible = Janus.Windows.UI.InheritableBoolean.True
                Me.UiCommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Deshacer Arqueo").Visible = Janus.Windows.UI.InheritableBoolean.True
                Me.UiCommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Arqueo: Saldo Final").Visible = Janus.Windows.UI.InheritableBoolean.True

                CIPrimaryObject = GrdAlbaranesRes

                PnlFiltrosMovCaja.Visible = False
                PnlFiltrosAparArtFactAlbRes.Visible = True
                PnlFiltrosVentasFactVentas.Visible = False
                PnlFiltrosCierres.Visible = False

                ' The summary tab works on a single day, so the "Hasta" date is hidden and the
                ' label drops "Desde". Every other case restores the label to "Fecha Ticket
                ' Desde". The INFARQUEO report later reads this same date as an equality filter.
                LblFechaAlbHasta.Visible = False
                ClbFechaAlbHasta.Visible = False
                LblFechaAlbDesde.Text = "Fecha Ticket"

                LblFacturado.Visible = False
                CmbFacturado.Visible = False

                PnlFiltrosAparArtFactAlbRes.BringToFront()

                ' On entering the summary tab, the closure combo is reloaded from scratch and the
                ' totals are recalculated.
                LoadComboCierres(-1)

                CalcularCantidadesResumen()

            Case "tbAlbApar"

                ' Only the parked-tickets tab shows the "Eliminar Ventas aparcadas" action.
                Me.UiCommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Eliminar Ventas aparcadas").Visible = Janus.Windows.UI.InheritableBoolean.True

                CIPrimaryObject = GrdAlbAparcados

                PnlFiltrosMovCaja.Visible = False
                PnlFiltrosAparArtFactAlbRes.Visible = True
                PnlFiltrosVentasFactVentas.Visible = False
                PnlFiltrosCierres.Visible = False

                LblFechaAlbHasta.Visible = True
                ClbFechaAlbHasta.Visible = True
                LblFechaAlbDesde.Text = "Fecha Ticket Desde"
                LblFacturado.Visible = False
                CmbFacturado.Visible = False

                PnlFiltrosAparArtFactAlbRes.BringToFront()

            Case "tbArtTPV"
                CIPrimaryObject = GrdArticulosTPV

                PnlFiltrosMovCaja.Visible = False
                PnlFiltrosAparArtFactAlbRes.Visible = True
                PnlFiltrosVentasFactVentas.Visible = False
                PnlFiltrosCierres.Visible = False

                LblFechaAlbHasta.Visible = True
                ClbFechaAlbHasta.Visible = True
                LblFechaAlbDesde.Text = "Fecha Ticket Desde"
                LblFacturado.Visible = False
                CmbFacturado.Visible = False

                PnlFiltrosAparArtFactAlbRes.BringToFront()

            Case "tbMovCaja"

                CIPrimaryObject = GrdMovCaja

                PnlFiltrosMovCaja.Visible = True
                PnlFiltrosAparArtFactAlbRes.Visible = False
                PnlFiltrosVentasFactVentas.Visible = False
                PnlFiltrosCierres.Visible = False

                LblFechaAlbHasta.Visible = True
                ClbFechaAlbHasta.Visible = True
                LblFechaAlbDesde.Text = "Fecha Ticket Desde"
                LblFacturado.Visible = False
                CmbFacturado.Visible = False

                PnlFiltrosMovCaja.BringToFront()

                ' The movements tab uses its own closure list, reloaded whenever the tab is
                ' entered.
                LoadComboCierresMovCaja()

            Case "tbVentasFact"

                CIPrimaryObject = GrdVentasFact

                PnlFiltrosMovCaja.Visible = False
                PnlFiltrosAparArtFactAlbRes.Visible = False
                PnlFiltrosVentasFactVentas.Visible = True
                PnlFiltrosCierres.Visible = False

                LblFechaAlbHasta.Visible = True
                ClbFechaAlbHasta.Visible = True
                LblFechaAlbDesde.Text = "Fecha Ticket Desde"
                LblFacturado.Visible = False
                CmbFacturado.Visible = False
                PnlFiltrosVentasFactVentas.BringToFront()

            Case "tbVentasAlb"

                ' Only this tab shows the counter-change and invoice-generation actions and the
                ' Facturado filter.
                Me.UiCommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Cambiar Contador").Visible = Janus.Windows.UI.InheritableBoolean.True
                Me.UiCommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Generar Factura").Visible = Janus.Windows.UI.InheritableBoolean.True

                CIPrimaryObject = GrdVentasAlb

                PnlFiltrosMovCaja.Visible = False
                PnlFiltrosAparArtFactAlbRes.Visible = True
                PnlFiltrosVentasFactVentas.Visible = False
                PnlFiltrosCierres.Visible = False

                LblFechaAlbHasta.Visible = True
                ClbFechaAlbHasta.Visible = True
                LblFechaAlbDesde.Text = "Fecha Ticket Desde"
                LblFacturado.Visible = True
                CmbFacturado.Visible = True

                PnlFiltrosAparArtFactAlbRes.BringToFront()

            Case "tbCierreCaja"

                CIPrimaryObject = GrdCierresCaja

                PnlFiltrosMovCaja.Visible = False
                PnlFiltrosAparArtFactAlbRes.Visible = False
                PnlFiltrosVentasFactVentas.Visible = False
                PnlFiltrosCierres.Visible = True

                LblFechaAlbHasta.Visible = True
                ClbFechaAlbHasta.Visible = True
                LblFechaAlbDesde.Text = "Fecha Ticket Desde"
                LblFacturado.Visible = False
                CmbFacturado.Visible = False

                PnlFiltrosCierres.BringToFront()

        End Select

    End Sub

    ''' <summary>
    ''' CmdVerFiltros toggles the filter panel's visibility and the command's checked state
    ''' together, so the two never disagree. Every other command key falls through untouched.
    ''' </summary>
    Protected Overridable Sub UICommandManager1_CommandClick(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles UiCommandManager1.CommandClick

        Select Case e.Command.Key
            Case "CmdVerFiltros"
                If e.Command.Checked = Janus.Windows.UI.InheritableBoolean.True Then
                    FrmFiltrosArqueo.Visible = False
                    e.Command.Checked = Janus.Windows.UI.InheritableBoolean.False
                Else
                    FrmFiltrosArqueo.Visible = True
                    e.Command.Checked = Janus.Windows.UI.InheritableBoolean.True
                End If

        End Select


    End Sub


#End Region

#Region "Informes"

    ''' <summary>
    ''' Builds the report filters from the first tab's controls. For INFARQUEO, LblCierre being
    ''' visible is the only sign checked that a closure exists. Any default filter is cleared and
    ''' rebuilt.
    ''' </summary>
    Protected Overridable Sub CIArqueoCajaTPV_SetReportSelectionCriteria(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportSelectionCriteriaEventArgs) Handles Me.SetReportSelectionCriteria
        If e.Alias = "INFARQUEO" Then
            If LblCierre.Visible = True Then
                e.Filter.Clear()

                ' The centre, TPV and closure checks run one after another without stopping. With
                ' all three missing, the user sees three messages, and the cancel flag is set each
                ' time.
                If AdvCentroGestion.Text <> String.Empty Then
                    e.Filter.Add("IDCentroGestion", AdvCentroGestion.Text)
                Else
                    ExpertisApp.GenerateMessage("Debe seleccionar un Centro.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    e.Cancel = True
                End If

                If CmbTPV.Text <> String.Empty Then
                    ' Centre and TPV go into the filter as displayed text, but the closure goes in
                    ' as the combo's value.
                    e.Filter.Add("IDTPV", CmbTPV.Text)
                Else
                    ExpertisApp.GenerateMessage("Debe seleccionar una Caja.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    e.Cancel = True
                End If

                If CmbCierres.Text <> String.Empty Then
                    e.Filter.Add("IDCierre", CmbCierres.Value)
                Else
                    ExpertisApp.GenerateMessage("Debe seleccionar un Cierre.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    e.Cancel = True
                End If

                If ClbFechaAlbDesde.Text <> String.Empty Then
                    ' The date is optional and, when present, matches the ticket date exactly. An
                    ' empty date leaves the report unrestricted by day.
                    e.Filter.Add(New DateFilterItem("Fecha", FilterOperator.Equal, ClbFechaAlbDesde.Text))
                End If
            Else
                ExpertisApp.GenerateMessage("No hay arqueo realizado para mostrar informe.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                e.Cancel = True
            End If
        End If
        ' INFARDES needs only a centre. Its optional date comes from the same ticket-date control
        ' but filters on FechaFactura.
        If e.Alias = "INFARDES" Then
            e.Filter.Clear()

            If AdvCentroGestion.Text <> String.Empty Then
                e.Filter.Add("IDCentroGestion", AdvCentroGestion.Text)
            Else
                ExpertisApp.GenerateMessage("Se debe seleccionar un Centro.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                e.Cancel = True
            End If
            If ClbFechaAlbDesde.Text <> String.Empty Then
                e.Filter.Add(New DateFilterItem("FechaFactura", FilterOperator.Equal, ClbFechaAlbDesde.Text))
            End If
        End If


    End Sub

    ''' <summary>
    ''' Applies the same LblCierre gate as the selection criteria, so INFARQUEO cannot be opened in
    ''' design while no closure is shown.
    ''' </summary>
    Protected Overridable Sub CIArqueoCajaTPV_SetReportDesignObjects(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportDesignObjectsEventArgs) Handles Me.SetReportDesignObjects
        If e.Alias = "INFARQUEO" Then
            If LblCierre.Visible = False Then
                ExpertisApp.GenerateMessage("No se ha cerrado la caja actual para mostrar el informe.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                e.Cancel = True
            End If
        End If
    End Sub

#End Region

#Region " Pasar Fecha "
    ''' <summary>
    ''' The date is passed on only when non-empty. The closure combo, the caja and the summary are
    ''' reloaded even when the date was cleared.
    ''' </summary>
    Protected Overridable Sub ClbFechaAlbDesde_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClbFechaAlbDesde.Validated
        If Length(ClbFechaAlbDesde.Value) > 0 Then
            pasarFechaDesde(CDate(ClbFechaAlbDesde.Value))
        End If
        LoadComboCierres(-1)
        LoadCajaTPV()
        CalcularCantidadesResumen()
    End Sub

    ''' <summary>
    ''' Reloads the closure list on every value change, not only on validation. An edited date can
    ''' therefore trigger LoadComboCierres twice.
    ''' </summary>
    Protected Overridable Sub ClbFechaAlbDesde_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClbFechaAlbDesde.ValueChanged
        LoadComboCierres(-1)
    End Sub

    ''' <summary>
    ''' The movement-date field refreshes the movement tab's closure list in the same way.
    ''' </summary>
    Private Sub ClbFechaApunteDesde_ValueChanged(sender As Object, e As EventArgs) Handles ClbFechaApunteDesde.ValueChanged
        LoadComboCierresMovCaja()
    End Sub

    ''' <summary>
    ''' All three "Desde" date fields feed the same pasarFechaDesde, and the three "Hasta" fields
    ''' below feed pasarFechaHasta. An empty value is never passed.
    ''' </summary>
    Protected Overridable Sub ClbFechaApunteDesde_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClbFechaApunteDesde.Validated
        If Length(ClbFechaApunteDesde.Value) > 0 Then
            pasarFechaDesde(CDate(ClbFechaApunteDesde.Value))
        End If
    End Sub

    Protected Overridable Sub ClbFechaFacturaDesde_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClbFechaFacturaDesde.Validated
        If Length(ClbFechaFacturaDesde.Value) > 0 Then
            pasarFechaDesde(CDate(ClbFechaFacturaDesde.Value))
        End If
    End Sub

    Protected Overridable Sub ClbFechaAlbHasta_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClbFechaAlbHasta.Validated
        If Length(ClbFechaAlbHasta.Value) > 0 Then
            pasarFechaHasta(CDate(ClbFechaAlbHasta.Value))
        End If
    End Sub

    Protected Overridable Sub ClbFechaApunteHasta_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClbFechaApunteHasta.Validated
        If Length(ClbFechaApunteHasta.Value) > 0 Then
            pasarFechaHasta(CDate(ClbFechaApunteHasta.Value))
        End If
    End Sub

    Protected Overridable Sub ClbFechaFacturaHasta_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClbFechaFacturaHasta.Validated
        If Length(ClbFechaFacturaHasta.Value) > 0 Then
            pasarFechaHasta(CDate(ClbFechaFacturaHasta.Value))
        End If
    End Sub

#End Region

#Region " Centro Gestion Cambiado"

    ''' <summary>
    ''' An empty selection is ignored entirely. Otherwise the TPV list is replaced when the centre
    ''' has machines, or emptied when it has none, so TPVs from the previous centre do not linger.
    ''' The TPV choice is then cleared and the closures reloaded with -1, before the centre is
    ''' handed to pasarCentroGestion.
    ''' </summary>
    Protected Overridable Sub AdvCentroGestion_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvCentroGestion.SelectionChanged

        If Length(AdvCentroGestion.Value) > 0 Then
            Dim oDt As DataTable
            oDt = LoadMaquinas(AdvCentroGestion.Value)
            If Not oDt Is Nothing AndAlso oDt.Rows.Count > 0 Then
                CmbTPV.DataSource = oDt
            Else
                If Not CmbTPV.DataSource Is Nothing Then
                    CType(CmbTPV.DataSource, DataTable).Rows.Clear()
                End If
            End If

            CmbTPV.Value = Nothing
            CmbTPV.Text = String.Empty

            LoadComboCierres(-1)

            pasarCentroGestion(AdvCentroGestion.Value)

        End If

    End Sub

    'Movimientos Caja

    Protected Overridable Sub AdvCentroGestMovCaja_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvCentroGestMovCaja.Validated

        ' Unlike the SelectionChanged handler below, this runs without checking for an empty
        ' centre. It also leaves the current TPV and closure selection in place.
        Dim oDt As DataTable = LoadMaquinas(AdvCentroGestMovCaja.Value)
        If Not oDt Is Nothing AndAlso oDt.Rows.Count > 0 Then
            CmbTPVMovCaja.DataSource = oDt
        Else
            If Not CmbTPVMovCaja.DataSource Is Nothing Then
                CType(CmbTPVMovCaja.DataSource, DataTable).Rows.Clear()
            End If
        End If


        pasarCentroGestion(AdvCentroGestMovCaja.Value)
    End Sub

    ''' <summary>
    ''' Mirrors the main centre selection for the movements tab: it empties or replaces the TPV
    ''' list, clears the TPV choice, and reloads the movement closures.
    ''' </summary>
    Protected Overridable Sub AdvCentroGestMovCaja_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvCentroGestMovCaja.SelectionChanged

        If Length(AdvCentroGestMovCaja.Value) > 0 Then
            Dim oDt As DataTable
            oDt = LoadMaquinas(AdvCentroGestMovCaja.Value)
            If Not oDt Is Nothing AndAlso oDt.Rows.Count > 0 Then
                CmbTPVMovCaja.DataSource = oDt
            Else
                If Not CmbTPVMovCaja.DataSource Is Nothing Then
                    CType(CmbTPVMovCaja.DataSource, DataTable).Rows.Clear()
                End If
            End If

            CmbTPVMovCaja.Value = Nothing
            CmbTPVMovCaja.Text = String.Empty

            LoadComboCierresMovCaja()

            pasarCentroGestion(AdvCentroGestMovCaja.Value)

        End If

    End Sub

    ''' <summary>
    ''' Same machine reload as the selection handler, but on validation the chosen TPV and closure
    ''' are kept.
    ''' </summary>
    Protected Overridable Sub AdvCentroGestion_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvCentroGestion.Validated

        If Length(AdvCentroGestion.Value) > 0 Then
            Dim oDt As DataTable
            oDt = LoadMaquinas(AdvCentroGestion.Value)
            If Not oDt Is Nothing AndAlso oDt.Rows.Count > 0 Then
                CmbTPV.DataSource = oDt
            Else
                If Not CmbTPV.DataSource Is Nothing Then
                    CType(CmbTPV.DataSource, DataTable).Rows.Clear()
                End If
            End If
            pasarCentroGestion(AdvCentroGestion.Value)
        End If

    End Sub


#End Region

#Region " Grid Ventas Alb "

    ''' <summary>
    ''' When the requested state is Unchecked, the change is cancelled for rows whose Facturable
    ''' cell is false or whose Estado cell equals 2. The two tests run independently, and either one
    ''' is enough to keep the row checked. Checking a row is never blocked here.
    ''' </summary>
    Protected Overridable Sub GrdVentasAlb_CheckingRecord(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.CheckingEventArgs) Handles GrdVentasAlb.CheckingRecord

        If e.CheckState = CheckStates.Unchecked Then
            If Not e.Row.Cells("Facturable").Value Then
                e.Cancel = True
            End If
            If e.Row.Cells("Estado").Value = 2 Then
                e.Cancel = True
            End If
        End If

    End Sub


#End Region


#Region " Cambio TPV"

    ''' <summary>
    ''' A TPV change resets the closures to -1 and reloads the caja before recalculating the
    ''' summary. Only then is the TPV passed on and the machine id recovered.
    ''' </summary>
    Protected Overridable Sub CmbTPV_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbTPV.ValueChanged
        LoadComboCierres(-1)
        LoadCajaTPV()
        CalcularCantidadesResumen()
        PasarTPV()
        RecuperarIDMaquina()
    End Sub

#End Region


#Region " VentasFact "


    ''' <summary>
    ''' Reloads the invoiced-sales TPV list without checking for an empty centre. Unlike the
    ''' Validated handler below, it does not pass the centre on or clear the current TPV choice.
    ''' </summary>
    Protected Overridable Sub AdvCentroGestVentasFact_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvCentroGestVentasFact.SelectionChanged

        Dim oDt As DataTable
        oDt = LoadMaquinas(AdvCentroGestVentasFact.Value)
        If Not oDt Is Nothing AndAlso oDt.Rows.Count > 0 Then
            CmbTPVVentasFact.DataSource = oDt
        Else
            If Not CmbTPVVentasFact.DataSource Is Nothing Then
                CType(CmbTPVVentasFact.DataSource, DataTable).Rows.Clear()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same reload as the selection handler, followed by pasarCentroGestion with the centre value,
    ''' even when that value is empty.
    ''' </summary>
    Protected Overridable Sub AdvCentroGestVentasFact_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvCentroGestVentasFact.Validated

        Dim oDt As DataTable
        oDt = LoadMaquinas(AdvCentroGestVentasFact.Value)
        If Not oDt Is Nothing AndAlso oDt.Rows.Count > 0 Then
            CmbTPVVentasFact.DataSource = oDt
        Else
            If Not CmbTPVVentasFact.DataSource Is Nothing Then
                CType(CmbTPVVentasFact.DataSource, DataTable).Rows.Clear()
            End If
        End If
        pasarCentroGestion(AdvCentroGestVentasFact.Value)
    End Sub

#End Region


End Class
