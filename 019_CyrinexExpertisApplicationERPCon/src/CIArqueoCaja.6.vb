' Handles the user-interface events of the cash-count screen. Switching tabs resets and then
' re-enables the command-bar actions, filter panels and primary grid for the chosen tab. Date and
' management-centre filter controls pass their values to pasarFechaDesde, pasarFechaHasta and
' pasarCentroGestion, and choosing a centre reloads the till combo from LoadMaquinas. Report
' events build the filter or cancel when required data is missing. The sales-by-delivery-note grid
' shares mStrIDFP between EditingCell, which fills it, and RecordChecked, which uses it and clears
' it. Option Compare Text makes every string comparison here case-insensitive, so an alias of
' "infarqueo" still matches "INFARQUEO".
Option Compare Text

#Region "Importaciones"

Imports Cyrinex.Expertis.Business.TPV
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DataTypes
Imports System.Reflection.Assembly
Imports System.Data.SqlTypes
Imports Cyrinex.Expertis.Engine.ClassFactory
Imports Cyrinex.Expertis.Engine.Hooks
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Threading
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Admin.Net
Imports Cyrinex.Expertis.Admin.Messages
Imports Cyrinex.Expertis.Admin.Messages.Handlers
Imports Cyrinex.Expertis.Admin.AdministradorReport
Imports Cyrinex.Expertis.Business.ERP
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Microsoft.PointOfService
Imports Cyrinex.Expertis.Application.ERP.ControlCajaTickets
Imports Janus.Windows.GridEX.EditControls
Imports Cyrinex.Expertis.Engine.Validations
Imports Janus.Windows.UI.Tab

#End Region

Partial Public Class CIArqueoCaja
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    ''' <summary>
    ''' Declares a delegate type whose target must be a Sub taking one
    ''' SincronizacionTPV.infoSincronizacion by value; any such Sub can be wrapped and invoked
    ''' through it.
    ''' </summary>
    Private Delegate Sub SincronizarServidorConBBDDLocal(ByVal info As SincronizacionTPV.infoSincronizacion)
    ''' <summary>
    ''' Works in two phases: every tab-specific action is hidden first, then only the ones for the
    ''' selected tab are shown again, so an action never stays visible after leaving the tab that
    ''' needs it.
    ''' </summary>
    Private Sub tbCtlArqueo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbCtlArqueo.Click
        'Si se han dispuesto a ejecutar controles, independientemente de lo que tenga, lo hago
        'primero oculto todo:
        If UICommandManager1.CommandBars(0).Commands("Print").Commands.Count > 0 Then
            UICommandManager1.CommandBars(0).Commands("Print").Commands(0).Visible = Janus.Windows.UI.InheritableBoolean.False
        End If
        ' These seven ExecuteActions keys are looked up by name; a key missing from the command
        ' bar would fail here, on every tab change.
        UICommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Arqueo: Cierre").Visible = Janus.Windows.UI.InheritableBoolean.False
        UICommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Deshacer Arqueo").Visible = Janus.Windows.UI.InheritableBoolean.False
        UICommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Arqueo: Saldo Final").Visible = Janus.Windows.UI.InheritableBoolean.False
        UICommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Eliminar tickets/albaranes aparcados").Visible = Janus.Windows.UI.InheritableBoolean.False
        UICommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Cambiar Contador").Visible = Janus.Windows.UI.InheritableBoolean.False
        UICommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Generar Factura").Visible = Janus.Windows.UI.InheritableBoolean.False
        UICommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Gestion Caja").Visible = Janus.Windows.UI.InheritableBoolean.False


        'Luego activo los que me interesan
        Select Case CType(tbCtlArqueo, Janus.Windows.UI.Tab.UITab).SelectedTab.Key

            Case "tbResumenEco"
                If UICommandManager1.CommandBars(0).Commands("Print").Commands.Count > 0 Then
                    UICommandManager1.CommandBars(0).Commands("Print").Commands(0).Visible = Janus.Windows.UI.InheritableBoolean.True
                End If
                UICommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Arqueo: Cierre").Visible = Janus.Windows.UI.InheritableBoolean.True
                UICommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Deshacer Arqueo").Visible = Janus.Windows.UI.InheritableBoolean.True
                UICommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Arqueo: Saldo Final").Visible = Janus.Windows.UI.InheritableBoolean.True

                ' CIPrimaryObject is the inherited CIMntoBase property; whichever grid is assigned
                ' here is the one the base form works against while this tab is active.
                Me.CIPrimaryObject = Me.GrdAlbaranesRes
                Me.PnlFiltrosMovCaja.Visible = False
                Me.PnlFiltrosAparArtFactAlbRes.Visible = True
                Me.PnlFiltrosVentasFactVentas.Visible = False
                Me.PnlFiltrosCierres.Visible = False
                ' The economic summary filters on a single day, so the "to" date is hidden and the
                ' "from" label becomes a plain ticket date.
                Me.LblFechaAlbHasta.Visible = False
                Me.ClbFechaAlbHasta.Visible = False
                Me.LblFechaAlbDesde.Text = "Fecha Ticket"
                Me.LblFacturado.Visible = False
                Me.CmbFacturado.Visible = False
                ' The filter panels can share the same area, so bringing the visible one to the
                ' front keeps it above the hidden ones.
                Me.PnlFiltrosAparArtFactAlbRes.BringToFront()

            Case "tbAlbApar"
                ' This is the only tab that exposes deleting parked tickets and delivery notes.
                UICommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Eliminar tickets/albaranes aparcados").Visible = Janus.Windows.UI.InheritableBoolean.True

                Me.CIPrimaryObject = Me.GrdAlbAparcados
                Me.PnlFiltrosMovCaja.Visible = False
                Me.PnlFiltrosAparArtFactAlbRes.Visible = True
                Me.PnlFiltrosVentasFactVentas.Visible = False
                Me.PnlFiltrosCierres.Visible = False
                Me.LblFechaAlbHasta.Visible = True
                Me.ClbFechaAlbHasta.Visible = True
                Me.LblFechaAlbDesde.Text = "Fecha Ticket Desde"
                Me.LblFacturado.Visible = False
                Me.CmbFacturado.Visible = False
                Me.PnlFiltrosAparArtFactAlbRes.BringToFront()

            ' The TPV articles tab shows no extra action; it only swaps the grid and the filters.
            Case "tbArtTPV"

                Me.CIPrimaryObject = Me.GrdArticulosTPV
                Me.PnlFiltrosMovCaja.Visible = False
                Me.PnlFiltrosAparArtFactAlbRes.Visible = True
                Me.PnlFiltrosVentasFactVentas.Visible = False
                Me.PnlFiltrosCierres.Visible = False
                Me.LblFechaAlbHasta.Visible = True
                Me.ClbFechaAlbHasta.Visible = True
                Me.LblFechaAlbDesde.Text = "Fecha Ticket Desde"
                Me.LblFacturado.Visible = False
                Me.CmbFacturado.Visible = False
                Me.PnlFiltrosAparArtFactAlbRes.BringToFront()


            ' Cash movements use their own filter panel instead of the shared ticket-date panel.
            Case "tbMovCaja"
                Me.CIPrimaryObject = Me.GrdMovCaja
                Me.PnlFiltrosMovCaja.Visible = True
                Me.PnlFiltrosAparArtFactAlbRes.Visible = False
                Me.PnlFiltrosVentasFactVentas.Visible = False
                Me.PnlFiltrosCierres.Visible = False
                Me.LblFechaAlbHasta.Visible = True
                Me.ClbFechaAlbHasta.Visible = True
                Me.LblFechaAlbDesde.Text = "Fecha Ticket Desde"
                Me.LblFacturado.Visible = False
                Me.CmbFacturado.Visible = False
                Me.PnlFiltrosMovCaja.BringToFront()

            Case "tbVentasFact"
                Me.CIPrimaryObject = Me.GrdVentasFact
                Me.PnlFiltrosMovCaja.Visible = False
                Me.PnlFiltrosAparArtFactAlbRes.Visible = False
                Me.PnlFiltrosVentasFactVentas.Visible = True
                Me.PnlFiltrosCierres.Visible = False
                Me.LblFechaAlbHasta.Visible = True
                Me.ClbFechaAlbHasta.Visible = True
                Me.LblFechaAlbDesde.Text = "Fecha Ticket Desde"
                Me.LblFacturado.Visible = False
                Me.CmbFacturado.Visible = False
                Me.PnlFiltrosVentasFactVentas.BringToFront()

            ' This is the only tab that shows the Facturado filter, and the only one that shows
            ' Cambiar Contador and Generar Factura.
            Case "tbVentasAlb"
                UICommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Cambiar Contador").Visible = Janus.Windows.UI.InheritableBoolean.True
                UICommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Generar Factura").Visible = Janus.Windows.UI.InheritableBoolean.True
                UICommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Gestion Caja").Visible = Janus.Windows.UI.InheritableBoolean.True

                Me.CIPrimaryObject = Me.GrdVentasAlb
                Me.PnlFiltrosMovCaja.Visible = False
                Me.PnlFiltrosAparArtFactAlbRes.Visible = True
                Me.PnlFiltrosVentasFactVentas.Visible = False
                Me.PnlFiltrosCierres.Visible = False
                Me.LblFechaAlbHasta.Visible = True
                Me.ClbFechaAlbHasta.Visible = True
                Me.LblFechaAlbDesde.Text = "Fecha Ticket Desde"
                Me.LblFacturado.Visible = True
                Me.CmbFacturado.Visible = True
                Me.PnlFiltrosAparArtFactAlbRes.BringToFront()

            ' Gestion Caja is shown on this tab and on the sales-by-delivery-note tab.
            Case "tbCierreCaja"
                UICommandManager1.CommandBars(0).Commands("ExecuteActions").Commands("Gestion Caja").Visible = Janus.Windows.UI.InheritableBoolean.True

                Me.CIPrimaryObject = Me.GrdCierresCaja
                Me.PnlFiltrosMovCaja.Visible = False
                Me.PnlFiltrosAparArtFactAlbRes.Visible = False
                Me.PnlFiltrosVentasFactVentas.Visible = False
                Me.PnlFiltrosCierres.Visible = True
                Me.LblFechaAlbHasta.Visible = True
                Me.ClbFechaAlbHasta.Visible = True
                Me.LblFechaAlbDesde.Text = "Fecha Ticket Desde"
                Me.LblFacturado.Visible = False
                Me.CmbFacturado.Visible = False
                Me.PnlFiltrosCierres.BringToFront()

        End Select

    End Sub


    Private Sub UICommandManager1_CommandClick(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles UiCommandManager1.CommandClick
        Dim strCommand As String = e.Command.Key
        Select Case strCommand

            ' Toggles the filter frame and keeps the command's checked state in step with it, so
            ' checked always means the filters are visible.
            Case "CmdVerFiltros"
                If e.Command.Checked = Janus.Windows.UI.InheritableBoolean.True Then
                    Me.FrmFiltrosArqueo.Visible = False
                    e.Command.Checked = Janus.Windows.UI.InheritableBoolean.False
                Else
                    Me.FrmFiltrosArqueo.Visible = True
                    e.Command.Checked = Janus.Windows.UI.InheritableBoolean.True
                End If

        End Select

    End Sub


    ''' <summary>
    ''' Builds the report filter from the screen before the report runs; setting e.Cancel stops the
    ''' report.
    ''' </summary>
    Private Sub CIArqueoCaja_SetReportSelectionCriteria(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportSelectionCriteriaEventArgs) Handles Me.SetReportSelectionCriteria
        If e.Alias = "INFARQUEO" Then
            ' A visible LblCierre is what this screen treats as proof that a count exists; if it
            ' is hidden, the whole INFARQUEO filter is skipped and the report is cancelled.
            If Me.LblCierre.Visible Then
                ' The filter is cleared first, so only the centre, the till and the date chosen
                ' here reach the report.
                e.Filter.Clear()

                ' The centre and till checks run independently: with both empty, the user sees two
                ' messages and e.Cancel is still just True.
                If Me.AdvCentroGestion.Text <> String.Empty Then
                    e.Filter.Add("IDCentroGestion", Me.AdvCentroGestion.Text)
                Else
                    ExpertisApp.GenerateMessage("Debe seleccionar un Centro.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    e.Cancel = True
                End If

                If Me.CmbTPV.Text <> String.Empty Then
                    e.Filter.Add("IDTPV", Me.CmbTPV.Text)
                Else
                    ExpertisApp.GenerateMessage("Debe seleccionar una Caja.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    e.Cancel = True
                End If

                ' The date is optional. When it is given, it filters Fecha for that exact day;
                ' when it is empty, the report covers every date for the centre and till.
                If Me.ClbFechaAlbDesde.Text <> String.Empty Then
                    e.Filter.Add(New Cyrinex.Expertis.Engine.DateFilterItem("Fecha", FilterOperator.Equal, Me.ClbFechaAlbDesde.Text))
                End If
            Else
                ExpertisApp.GenerateMessage("No hay arqueo realizado para mostrar informe.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                e.Cancel = True
            End If
        End If

        ' INFARDES needs only a centre, does not depend on LblCierre, and applies its optional
        ' date to FechaFactura instead of Fecha.
        If e.Alias = "INFARDES" Then
            e.Filter.Clear()

            If Me.AdvCentroGestion.Text <> String.Empty Then
                e.Filter.Add("IDCentroGestion", Me.AdvCentroGestion.Text)
            Else
                ExpertisApp.GenerateMessage("Se debe seleccionar un Centro.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                e.Cancel = True
            End If

            If Me.ClbFechaAlbDesde.Text <> String.Empty Then
                e.Filter.Add(New Cyrinex.Expertis.Engine.DateFilterItem("FechaFactura", FilterOperator.Equal, Me.ClbFechaAlbDesde.Text))
            End If

        End If

    End Sub


    ''' <summary>
    ''' Blocks opening the INFARQUEO report designer with the same LblCierre test that the
    ''' selection-criteria handler uses.
    ''' </summary>
    Private Sub CIArqueoCaja_SetReportDesignObjects(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportDesignObjectsEventArgs) Handles Me.SetReportDesignObjects

        If e.Alias = "INFARQUEO" Then
            If Not (Me.LblCierre.Visible) Then
                ExpertisApp.GenerateMessage("No se ha cerrado la caja actual para mostrar el informe.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                e.Cancel = True
            End If
        End If

    End Sub

    Private Sub ClbFechaAlbDesde_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClbFechaAlbDesde.Validated
        ' The Length guard keeps an empty calendar from reaching CDate, which would throw on an
        ' empty value.
        If Length(Me.ClbFechaAlbDesde.Value) > 0 Then
            pasarFechaDesde(CDate(Me.ClbFechaAlbDesde.Value))
        End If
    End Sub

    ''' <summary>
    ''' All three "from" date controls feed the same pasarFechaDesde, so whichever one was validated
    ''' last sets the value.
    ''' </summary>
    Private Sub ClbFechaApunteDesde_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClbFechaApunteDesde.Validated
        If Length(Me.ClbFechaApunteDesde.Value) > 0 Then
            pasarFechaDesde(CDate(Me.ClbFechaApunteDesde.Value))
        End If
    End Sub

    Private Sub ClbFechaFacturaDesde_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClbFechaFacturaDesde.Validated
        If Length(Me.ClbFechaFacturaDesde.Value) > 0 Then
            pasarFechaDesde(CDate(Me.ClbFechaFacturaDesde.Value))
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the "from" handlers: the three "to" date controls all feed pasarFechaHasta.
    ''' </summary>
    Private Sub ClbFechaAlbHasta_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClbFechaAlbHasta.Validated
        If Length(Me.ClbFechaAlbHasta.Value) > 0 Then
            pasarFechaHasta(CDate(Me.ClbFechaAlbHasta.Value))
        End If
    End Sub

    Private Sub ClbFechaApunteHasta_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClbFechaApunteHasta.Validated
        If Length(Me.ClbFechaApunteHasta.Value) > 0 Then
            pasarFechaHasta(CDate(Me.ClbFechaApunteHasta.Value))
        End If
    End Sub

    Private Sub ClbFechaFacturaHasta_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles ClbFechaFacturaHasta.Validated
        If Length(Me.ClbFechaFacturaHasta.Value) > 0 Then
            pasarFechaHasta(CDate(Me.ClbFechaFacturaHasta.Value))
        End If
    End Sub

    ''' <summary>
    ''' Runs on SelectionChanged as well as on Validated, so the till list follows the centre
    ''' whether it is picked from the lookup or typed.
    ''' </summary>
    Private Sub AdvCentroGestion_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles AdvCentroGestion.SelectionChanged
        'Cargar sólo las cajas del centro de gestión seleccionado, si no, no tendría ningún sentido
        'esta funcionalidad
        Dim dtaMaquinasPermanencia As DataTable = Me.LoadMaquinas(CStr(Me.AdvCentroGestion.Value))
        ' A non-empty result replaces the combo's data source. An empty or Nothing result keeps
        ' the current table but empties it, so the tills of the previous centre stay out of the
        ' list.
        If Not dtaMaquinasPermanencia Is Nothing AndAlso dtaMaquinasPermanencia.Rows.Count > 0 Then
            Me.CmbTPV.DataSource = dtaMaquinasPermanencia
        Else
            If Not Me.CmbTPV.DataSource Is Nothing Then
                ' Clearing works in place on whatever table is bound, which means the cast assumes
                ' the data source is always a DataTable, as in the assignment above.
                CType(Me.CmbTPV.DataSource, DataTable).Rows.Clear()
            End If
        End If

    End Sub

    Private Sub AdvCentroGestion_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvCentroGestion.Validated
        'Cargar sólo las cajas del centro de gestión seleccionado, si no, no tendría ningún sentido
        'esta funcionalidad
        Dim dtaMaquinasPermanencia As DataTable = Me.LoadMaquinas(CStr(Me.AdvCentroGestion.Value))
        If Not dtaMaquinasPermanencia Is Nothing AndAlso dtaMaquinasPermanencia.Rows.Count > 0 Then
            Me.CmbTPV.DataSource = dtaMaquinasPermanencia
        Else
            If Not Me.CmbTPV.DataSource Is Nothing Then
                CType(Me.CmbTPV.DataSource, DataTable).Rows.Clear()
            End If
        End If

        ' Unlike the SelectionChanged handler, validation also passes the centre on through
        ' pasarCentroGestion.
        pasarCentroGestion(CType(Me.AdvCentroGestion.Value, String))
    End Sub


    ''' <summary>
    ''' Only un-checking is restricted here; checking a row is never cancelled by this handler.
    ''' </summary>
    Private Sub GrdVentasAlb_CheckingRecord(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.CheckingEventArgs) Handles GrdVentasAlb.CheckingRecord
        If e.CheckState = False Then
            'Si la fila no es facturable no se deja desmarcar (sólo se puede cambiar de estado en el btnFacturar)
            If Not e.Row.Cells("Facturable").Value Then
                e.Cancel = True
            End If

            'Si el albarán ya está facturado no se deja desmarcar (sólo se puede cambiar de estado en el btnFacturar)
            If e.Row.Cells("Estado").Value = 2 Then
                e.Cancel = True
            End If


        End If

    End Sub


    ''' <summary>
    ''' Order matters here. The till data is loaded first, the summary is recalculated on it, and
    ''' only then are the till and its machine id passed on.
    ''' </summary>
    Private Sub CmbTPV_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbTPV.ValueChanged
        LoadCajaTPV()

        'Recalcular el resumen económico toda vez que cambiamos de caja
        CalcularCantidadesResumen()
        'Pasamos la caja de la pantalla a la propiedad del objeto
        PasarTPV()

        RecuperarIDMaquina()

    End Sub


    ''' <summary>
    ''' This handler reloads the sales-by-invoice till combo from its own centre lookup, using the
    ''' same empty-result rule as the main centre lookup.
    ''' </summary>
    Private Sub AdvCentroGestVentasFact_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles AdvCentroGestVentasFact.SelectionChanged
        'Cargar sólo las cajas del centro de gestión seleccionado, si no, no tendría ningún sentido
        'esta funcionalidad
        Dim dtaMaquinasPermanencia As DataTable = Me.LoadMaquinas(CStr(Me.AdvCentroGestVentasFact.Value))
        If Not dtaMaquinasPermanencia Is Nothing AndAlso dtaMaquinasPermanencia.Rows.Count > 0 Then
            Me.CmbTPVVentasFact.DataSource = dtaMaquinasPermanencia
        Else
            If Not Me.CmbTPVVentasFact.DataSource Is Nothing Then
                CType(Me.CmbTPVVentasFact.DataSource, DataTable).Rows.Clear()
            End If
        End If
    End Sub

    ''' <summary>
    ''' This handler also passes the centre through pasarCentroGestion, so the centres of the main
    ''' filter, the sales-invoice filter and the cash-movement filter all set the same value, and
    ''' the last one validated wins.
    ''' </summary>
    Private Sub AdvCentroGestVentasFact_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvCentroGestVentasFact.Validated
        'Cargar sólo las cajas del centro de gestión seleccionado, si no, no tendría ningún sentido
        'esta funcionalidad
        Dim dtaMaquinasPermanencia As DataTable = Me.LoadMaquinas(CStr(Me.AdvCentroGestVentasFact.Value))
        If Not dtaMaquinasPermanencia Is Nothing AndAlso dtaMaquinasPermanencia.Rows.Count > 0 Then
            Me.CmbTPVVentasFact.DataSource = dtaMaquinasPermanencia
        Else
            If Not Me.CmbTPVVentasFact.DataSource Is Nothing Then
                CType(Me.CmbTPVVentasFact.DataSource, DataTable).Rows.Clear()
            End If
        End If

        pasarCentroGestion(CType(Me.AdvCentroGestVentasFact.Value, String))
    End Sub

    ''' <summary>
    ''' The filters form a hierarchy of article, then type, then family. Choosing an article clears
    ''' both broader filters, so only the article applies.
    ''' </summary>
    Private Sub AdvArticulo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvArticuloVentasFact.Validated
        If Length(Me.AdvArticuloVentasFact.Value) > 0 Then
            Me.AdvTipoVentasFact.Value = Nothing
            Me.AdvTipoVentasFact.Text = String.Empty
            Me.AdvFamiliaVentasFact.Value = Nothing
            Me.AdvFamiliaVentasFact.Text = String.Empty
        End If
    End Sub

    Private Sub AdvArticulo_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles AdvArticuloVentasFact.SelectionChanged
        If Length(Me.AdvArticuloVentasFact.Value) > 0 Then
            Me.AdvTipoVentasFact.Value = Nothing
            Me.AdvTipoVentasFact.Text = String.Empty
            Me.AdvFamiliaVentasFact.Value = Nothing
            Me.AdvFamiliaVentasFact.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Choosing a type clears only the family, which depends on the type. The article filter is
    ''' left as it is.
    ''' </summary>
    Private Sub AdvTipo_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvTipoVentasFact.Validated
        If Length(Me.AdvTipoVentasFact.Value) > 0 Then
            Me.AdvFamiliaVentasFact.Value = Nothing
            Me.AdvFamiliaVentasFact.Text = String.Empty
        End If
    End Sub

    Private Sub AdvTipo_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles AdvTipoVentasFact.SelectionChanged
        If Length(Me.AdvTipoVentasFact.Value) > 0 Then
            Me.AdvFamiliaVentasFact.Value = Nothing
            Me.AdvFamiliaVentasFact.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Restricts the family lookup to the chosen type; with no type, NoRowsFilterItem makes the
    ''' lookup return nothing, so a type must be picked first.
    ''' </summary>
    Private Sub AdvFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvFamiliaVentasFact.SetPredefinedFilter
        If Length(Me.AdvTipoVentasFact.Value) > 0 Then
            e.Filter.Add("IDTipo", FilterOperator.Equal, Me.AdvTipoVentasFact.Value)
        Else
            e.Filter.Add(New NoRowsFilterItem)
        End If
    End Sub


    ''' <summary>
    ''' Cash movements have no till combo to reload, so only the centre is passed on.
    ''' </summary>
    Private Sub AdvCentroGestMovCaja_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvCentroGestMovCaja.Validated
        pasarCentroGestion(CType(Me.AdvCentroGestMovCaja.Value, String))
    End Sub


    ''' <summary>
    ''' Runs when the check cell starts editing, which is before RecordChecked, and records the
    ''' payment method of the row being checked for RecordChecked to compare.
    ''' </summary>
    Private Sub GrdVentasAlb_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GrdVentasAlb.EditingCell
        Select Case DirectCast(Me.GrdVentasAlb, GridBase).Columns(e.Column.Index).Key

            Case "Expertis.Check"

                ' Value(index) reads the IDFormaPago cell of the current row, the one being
                ' checked.
                mStrIDFP = CStr(CType(Me.GrdVentasAlb, GridBase).Value(CType(Me.GrdVentasAlb, GridBase).Columns("IDFormaPago").Index))
        End Select
    End Sub

    ''' <summary>
    ''' Rows with Estado 2 get the first format style of the grid, the same state that
    ''' CheckingRecord protects from being un-checked.
    ''' </summary>
    Private Sub GrdVentasAlb_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GrdVentasAlb.FormattingRow
        If e.Row.Cells("Estado").Value = 2 Then
            e.Row.RowStyle = GrdVentasAlb.FormatStyles(0)
        End If
    End Sub

    ''' <summary>
    ''' When mStrIDFP differs from the checked row's payment method, nothing happens. Because Option
    ''' Compare Text is on, "EF" and "ef" count as equal here.
    ''' </summary>
    Private Sub GrdVentasAlb_RecordChecked(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.CheckedEventArgs) Handles GrdVentasAlb.RecordChecked
        'Se hace la comparación de que sea la misma forma de pago para poder hacer la selección de VARIOS albaranes a facturar
        'si se selecciona uno y todos los que hay con la misma fromap
        If mStrIDFP <> e.Row.DataRow("IDFormaPago") Then
        Else
            'Inicializamos un condition
            Dim oCondition As New GridEXFilterCondition
            ' Clear is called on a condition that was just created, so it starts with no
            ' conditions before the two below are added by index.
            oCondition.Clear()
            'Condicion 1 (Por el Albarán)
            oCondition.AddCondition()
            ' Condition 0 limits the search to rows of the same delivery note as the row just
            ' checked.
            oCondition.Conditions(0).Column = CType(Me.GrdVentasAlb, GridBase).Columns("IDAlbaran")
            oCondition.Conditions(0).ConditionOperator = ConditionOperator.Equal
            oCondition.Conditions(0).Value1 = e.Row.DataRow("IDAlbaran")

            'Condición 2 (Por la Forma de pago)
            oCondition.AddCondition()
            oCondition.Conditions(1).Column = CType(Me.GrdVentasAlb, GridBase).Columns("IDFormaPago")
            ' Condition 1 matches rows whose payment method differs from the checked row's. For
            ' example, if note 10 has lines paid with EF and TJ and the EF line is checked, the TJ
            ' line of note 10 is the one this aims at.
            oCondition.Conditions(1).ConditionOperator = ConditionOperator.NotEqual
            oCondition.Conditions(1).Value1 = e.Row.DataRow("IDFormaPago")

            'Hacemos el [FindAll] para que queden seleccionadas solo las que venga de otras formas de pago.
            Me.GrdVentasAlb.FindAll(oCondition)

            'Chequeamos los registros seleccionados
            If e.CheckState = CheckStates.Checked Then
                ' After FindAll has changed the selection, the new check state of the triggering
                ' row is carried over to the grid through the GridBase check methods.
                CType(Me.GrdVentasAlb, GridBase).CheckRecord()
            Else
                CType(Me.GrdVentasAlb, GridBase).UnCheckRecord()
            End If

            ' Resetting mStrIDFP means the next RecordChecked does nothing unless EditingCell has
            ' captured a payment method again.
            mStrIDFP = String.Empty
            ' Clears the selection left by FindAll, so the rows that were found do not stay
            ' highlighted.
            Me.GrdVentasAlb.SelectedItems.Clear()
        End If
    End Sub

End Class
