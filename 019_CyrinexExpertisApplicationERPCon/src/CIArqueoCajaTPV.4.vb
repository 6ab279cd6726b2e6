' Runs the final cash balance (Saldo Final de Caja) for the till screen. It checks that a
' management centre and a till are chosen, looks up the currency for the selected date and loads
' the till's local connection parameters. When those parameters call for it, it syncs the local
' database first and offers to copy pending tickets before counting. Every successful path ends in
' the same count flow: the chosen closing is looked up, a DataTPV is filled and
' frmSaldoFinalCajaTPV is shown modally, with Execute called on OK. Option Compare Text makes any
' string comparison made with = or < in this file ignore case.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.TPV

Partial Public Class CIArqueoCajaTPV
    Inherits CIMntoBase

#Region " Declarations "
#End Region

#Region " Saldo Final de Caja "
    ''' <summary>
    ''' Checks run outer to inner: centre, then till, then closing. Each missing value ends the
    ''' action with its own warning, and nothing after that point runs.
    ''' </summary>
    Protected Overridable Sub AccionSaldoFinalCaja()
        If Length(AdvCentroGestion.Value) > 0 Then
            ' The currency comes from Moneda.MonedaA for the selected document date, or for today
            ' when the date box is empty. A Nothing result leaves IDMoneda as Nothing, and that is
            ' what DataTPV.IDMoneda later receives.
            Dim monedaInfo As MonedaInfo = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(New Task(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA), _
             CType(Nz(ClbFechaAlbDesde.Value, Today), Date))
            Dim IDMoneda As String
            If Not monedaInfo Is Nothing Then
                IDMoneda = monedaInfo.ID
            End If
            ' The till is read from the combo's text, not its value, and that same text becomes
            ' DataTPV.IDMaquina in the count flow.
            If Length(CmbTPV.Text) > 0 Then
                ' Identifies the till by centre and MIDMaquina. The same object, through
                ' ParaSincronizacion(), drives the pending-ticket check below.
                Dim selMaquina As New ParametrosConexionLocalTPV.DataFilMaquinaSinc(CType(AdvCentroGestion.Value, String), MIDMaquina, 0)
                Dim dtPrmLocal As dataConexionLocalTPV = Nothing
                Try
                    ' dtPrmLocal is declared outside the Try so the Catch block can tell a failed
                    ' load, which leaves it Nothing, from a failure that happens after loading.
                    dtPrmLocal = New ParametrosConexionLocalTPV().LoadParametrosMaquinaSincTPV(selMaquina)
                    ' Syncs first only when the last sync is older than the selected date and the
                    ' till is flagged for local sync, and And evaluates both sides. Example: last
                    ' sync on the 3rd, date box on the 5th and flag on, so the sync runs. With the
                    ' flag off it never runs here.
                    If dtPrmLocal.FechaUltimaSincronizacion < Nz(ClbFechaAlbDesde.Value, Nothing) And dtPrmLocal.SincronizarBDLocal Then
                        AccionSincronizaConBBDDLocal()
                    End If
                    ' An empty local database name means there is no local copy to reconcile. The
                    ' ticket check and the copy are skipped, and the final Else runs the count
                    ' flow at once.
                    If Length(dtPrmLocal.DataBase) > 0 Then
                        Dim clsSincronizacion As New SincronizacionTPV()
                        ' ComprobarTicketsPendientes runs through ExecuteTask with the till's sync
                        ' filter. True means tickets are still pending, and the count is not
                        ' offered until the user deals with them.
                        If ExpertisApp.ExecuteTask(Of Business.TPV.ParametrosConexionLocalTPV.DataFilMaquinaSinc, Boolean)(AddressOf SincronizacionTPV.ComprobarTicketsPendientes, selMaquina.ParaSincronizacion()) = True Then
                            ' Answering No ends the action silently, with no copy and no count.
                            ' The | in each message is filled from the trailing argument, here a
                            ' line break.
                            If ExpertisApp.GenerateMessage("Tiene tickets pendientes de sincronizar sin los cuales no se puede realizar el Saldo Final de Caja.|¿Desea Actualizarlos?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, vbNewLine) = Windows.Forms.DialogResult.Yes Then
                                ' Tickets are copied only when the local connection parameters
                                ' pass validation. Otherwise the user is told the sync is
                                ' cancelled, and no count opens.
                                If General.ValidarParametrosConexionLocal(dtPrmLocal) = True Then
                                    ' ProcesoCopiaAlbaranes returns how many delivery notes it
                                    ' inserted. The next line shows that number, even when it is
                                    ' 0, before the count flow continues.
                                    Dim numeroAlbaranesInsertados As Integer = ProcesoCopiaAlbaranes()
                                    ExpertisApp.GenerateMessage("Se han copiado | Albaranes.", MessageBoxButtons.OK, MessageBoxIcon.Information, numeroAlbaranesInsertados)
                                    ' From here to the dialog is the count flow. It repeats
                                    ' unchanged in the no-pending branch, the no-local-database
                                    ' branch and the Catch block.
                                    If Length(CmbCierres.Value) > 0 Then
                                        ' The filter is built by concatenation, so the closing ID
                                        ' goes in unquoted: an ID of 15 gives "ID = 15". When no
                                        ' row matches, nothing happens and no message is shown.
                                        Dim rowsCierre() As DataRow = CType(CmbCierres.DataSource, DataTable).Select("ID = " & CmbCierres.Value)
                                        If rowsCierre.Length > 0 Then
                                            ' An empty HoraHasta marks a closing whose count is
                                            ' still open. A filled one means it has already been
                                            ' counted, so only the warning further down is shown.
                                            If Length(rowsCierre(0).Item("HoraHasta")) = 0 Then
                                                Dim frmRecuento As New frmSaldoFinalCajaTPV
                                                Dim dtTPV As New DataTPV()
                                                Dim rowCierre() As DataRow
                                                dtTPV.IDMaquina = CmbTPV.Text
                                                dtTPV.IDCentroGestion = CType(AdvCentroGestion.Value, String)
                                                dtTPV.IDCierre = CmbCierres.Value
                                                ' The vendor is copied only when this Select finds
                                                ' the closing row. Otherwise IDVendedor keeps
                                                ' whatever DataTPV starts with.
                                                rowCierre = CType(CmbCierres.DataSource, DataTable).Select("ID = " & dtTPV.IDCierre)
                                                If rowCierre.Length > 0 Then dtTPV.IDVendedor = rowCierre(0).Item("IDVendedorTPV")
                                                ' Payment forms come from the till-specific view
                                                ' first. The centre-wide view supplies them only
                                                ' when that returns no rows, and if both are empty
                                                ' MFormasPagoLoadedTPV is never assigned.
                                                If Length(dtTPV.IDMaquina) > 0 Then
                                                    Dim dt As DataTable
                                                    dt = New DataEngine().Filter("vFrmPCCentroGestFP", New FilterItem("IDMaquina", FilterOperator.Equal, dtTPV.IDMaquina), Nothing, Nothing, False, False)
                                                    If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                                                        dtTPV.MFormasPagoLoadedTPV = dt
                                                    Else
                                                        dt = New DataEngine().Filter("vFrmCentroGestFP", New FilterItem("IDCentroGestion", FilterOperator.Equal, dtTPV.IDCentroGestion), Nothing, Nothing, False, False)
                                                        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                                                            dtTPV.MFormasPagoLoadedTPV = dt
                                                        End If
                                                    End If
                                                End If
                                                ' Like the currency lookup, this falls back to
                                                ' today when the date is empty.
                                                dtTPV.FechaAlbaran = CType(Nz(ClbFechaAlbDesde.Value, Today), Date)
                                                ' This may be Nothing when no currency was found for
                                                ' the date, and the dialog receives it as it is.
                                                dtTPV.IDMoneda = IDMoneda
                                                frmRecuento.SelDataTPV = dtTPV
                                                ' Execute is called only when the count dialog
                                                ' closes with OK. Any other result skips it and the
                                                ' action simply ends.
                                                If frmRecuento.ShowDialog() = DialogResult.OK Then
                                                    Execute()
                                                End If
                                            Else
                                                ' Reached when the chosen closing already has
                                                ' HoraHasta filled, so its count has been done.
                                                ExpertisApp.GenerateMessage("El cierre seleccionado ya se ha hecho su recuento.|Vaya a visualización de recuento.", MessageBoxButtons.OK, MessageBoxIcon.Warning, vbNewLine)
                                            End If
                                        End If
                                    Else : ExpertisApp.GenerateMessage("No se ha seleccionado un cierre.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                    End If
                                Else
                                    ' Shown when ValidarParametrosConexionLocal rejects the
                                    ' parameters, so nothing is copied or counted.
                                    ExpertisApp.GenerateMessage("Sincronización cancelada.|No prodrá sincronizar hasta que se configure la conexión local.", MessageBoxButtons.OK, MessageBoxIcon.Information, vbNewLine)
                                End If
                            End If
                        Else
                            ' No tickets are pending, so the flow goes straight to the count with
                            ' the local database as it stands.
                            If Length(CmbCierres.Value) > 0 Then
                                Dim rowsCierre() As DataRow = CType(CmbCierres.DataSource, DataTable).Select("ID = " & CmbCierres.Value)
                                If rowsCierre.Length > 0 Then
                                    If Length(rowsCierre(0).Item("HoraHasta")) = 0 Then
                                        Dim frmRecuento As New frmSaldoFinalCajaTPV
                                        Dim dtTPV As New DataTPV()
                                        Dim rowCierre() As DataRow
                                        dtTPV.IDMaquina = CmbTPV.Text
                                        dtTPV.IDCentroGestion = CType(AdvCentroGestion.Value, String)
                                        dtTPV.IDCierre = CmbCierres.Value
                                        rowCierre = CType(CmbCierres.DataSource, DataTable).Select("ID = " & dtTPV.IDCierre)
                                        If rowCierre.Length > 0 Then dtTPV.IDVendedor = rowCierre(0).Item("IDVendedorTPV")
                                        If Length(dtTPV.IDMaquina) > 0 Then
                                            Dim dt As DataTable
                                            dt = New DataEngine().Filter("vFrmPCCentroGestFP", New FilterItem("IDMaquina", FilterOperator.Equal, dtTPV.IDMaquina), Nothing, Nothing, False, False)
                                            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                                                dtTPV.MFormasPagoLoadedTPV = dt
                                            Else
                                                dt = New DataEngine().Filter("vFrmCentroGestFP", New FilterItem("IDCentroGestion", FilterOperator.Equal, dtTPV.IDCentroGestion), Nothing, Nothing, False, False)
                                                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                                                    dtTPV.MFormasPagoLoadedTPV = dt
                                                End If
                                            End If
                                        End If
                                        dtTPV.FechaAlbaran = CType(Nz(ClbFechaAlbDesde.Value, Today), Date)
                                        dtTPV.IDMoneda = IDMoneda
                                        frmRecuento.SelDataTPV = dtTPV
                                        If frmRecuento.ShowDialog() = DialogResult.OK Then
                                            Execute()
                                        End If
                                    Else
                                        ExpertisApp.GenerateMessage("El cierre seleccionado ya se ha hecho su recuento.|Vaya a visualización de recuento.", MessageBoxButtons.OK, MessageBoxIcon.Warning, vbNewLine)
                                    End If
                                End If
                            Else : ExpertisApp.GenerateMessage("No se ha seleccionado un cierre.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            End If
                        End If
                    Else
                        ' No local database is set for this till, so neither the ticket check nor
                        ' the copy applies.
                        If Length(CmbCierres.Value) > 0 Then
                            Dim rowsCierre() As DataRow = CType(CmbCierres.DataSource, DataTable).Select("ID = " & CmbCierres.Value)
                            If rowsCierre.Length > 0 Then
                                If Length(rowsCierre(0).Item("HoraHasta")) = 0 Then
                                    Dim frmRecuento As New frmSaldoFinalCajaTPV
                                    Dim dtTPV As New DataTPV()
                                    Dim rowCierre() As DataRow
                                    dtTPV.IDMaquina = CmbTPV.Text
                                    dtTPV.IDCentroGestion = CType(AdvCentroGestion.Value, String)
                                    dtTPV.IDCierre = CmbCierres.Value
                                    rowCierre = CType(CmbCierres.DataSource, DataTable).Select("ID = " & dtTPV.IDCierre)
                                    If rowCierre.Length > 0 Then dtTPV.IDVendedor = rowCierre(0).Item("IDVendedorTPV")
                                    If Length(dtTPV.IDMaquina) > 0 Then
                                        Dim dt As DataTable
                                        dt = New DataEngine().Filter("vFrmPCCentroGestFP", New FilterItem("IDMaquina", FilterOperator.Equal, dtTPV.IDMaquina), Nothing, Nothing, False, False)
                                        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                                            dtTPV.MFormasPagoLoadedTPV = dt
                                        Else
                                            dt = New DataEngine().Filter("vFrmCentroGestFP", New FilterItem("IDCentroGestion", FilterOperator.Equal, dtTPV.IDCentroGestion), Nothing, Nothing, False, False)
                                            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                                                dtTPV.MFormasPagoLoadedTPV = dt
                                            End If
                                        End If
                                    End If
                                    dtTPV.FechaAlbaran = CType(Nz(ClbFechaAlbDesde.Value, Today), Date)
                                    dtTPV.IDMoneda = IDMoneda
                                    frmRecuento.SelDataTPV = dtTPV
                                    If frmRecuento.ShowDialog() = DialogResult.OK Then
                                        Execute()
                                    End If
                                Else
                                    ExpertisApp.GenerateMessage("El cierre seleccionado ya se ha hecho su recuento.|Vaya a visualización de recuento.", MessageBoxButtons.OK, MessageBoxIcon.Warning, vbNewLine)
                                End If
                            End If
                        Else : ExpertisApp.GenerateMessage("No se ha seleccionado un cierre.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If
                    End If
                Catch ex As Exception
                    ' Once the local parameters are loaded, an exception (syncing, copying
                    ' tickets, the dialog or Execute) is shown to the user and the count is not
                    ' opened again. Only a till whose local parameters cannot be loaded (no
                    ' disconnected mode configured) runs the count flow here. This is the
                    ' fourth copy of the flow, so edits to it must be repeated in all four.
                    If Not dtPrmLocal Is Nothing Then
                        ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                    ' In this path the centre, the till and IDMoneda are the values read before
                    ' the Try, so the count still gets the currency found earlier.
                    If Length(CmbCierres.Value) > 0 Then
                        Dim rowsCierre() As DataRow = CType(CmbCierres.DataSource, DataTable).Select("ID = " & CmbCierres.Value)
                        If rowsCierre.Length > 0 Then
                            If Length(rowsCierre(0).Item("HoraHasta")) = 0 Then
                                Dim frmRecuento As New frmSaldoFinalCajaTPV
                                Dim dtTPV As New DataTPV()
                                Dim rowCierre() As DataRow
                                dtTPV.IDMaquina = CmbTPV.Text
                                dtTPV.IDCentroGestion = CType(AdvCentroGestion.Value, String)
                                dtTPV.IDCierre = CmbCierres.Value
                                rowCierre = CType(CmbCierres.DataSource, DataTable).Select("ID = " & dtTPV.IDCierre)
                                If rowCierre.Length > 0 Then dtTPV.IDVendedor = rowCierre(0).Item("IDVendedorTPV")
                                If Length(dtTPV.IDMaquina) > 0 Then
                                    Dim dt As DataTable
                                    dt = New DataEngine().Filter("vFrmPCCentroGestFP", New FilterItem("IDMaquina", FilterOperator.Equal, dtTPV.IDMaquina), Nothing, Nothing, False, False)
                                    If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                                        dtTPV.MFormasPagoLoadedTPV = dt
                                    Else
                                        ' Same fallback as in the other copies: the centre's
                                        ' payment forms stand in when the till has none of its
                                        ' own.
                                        dt = New DataEngine().Filter("vFrmCentroGestFP", New FilterItem("IDCentroGestion", FilterOperator.Equal, dtTPV.IDCentroGestion), Nothing, Nothing, False, False)
                                        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                                            dtTPV.MFormasPagoLoadedTPV = dt
                                        End If
                                    End If
                                End If
                                dtTPV.FechaAlbaran = CType(Nz(ClbFechaAlbDesde.Value, Today), Date)
                                dtTPV.IDMoneda = IDMoneda
                                frmRecuento.SelDataTPV = dtTPV
                                If frmRecuento.ShowDialog() = DialogResult.OK Then
                                    Execute()
                                End If
                            Else
                                ExpertisApp.GenerateMessage("El cierre seleccionado ya se ha hecho su recuento.|Vaya a visualización de recuento.", MessageBoxButtons.OK, MessageBoxIcon.Warning, vbNewLine)
                            End If
                        End If
                    Else : ExpertisApp.GenerateMessage("No se ha seleccionado un cierre.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                End Try
            Else : ExpertisApp.GenerateMessage("Debe seleccionar una máquina / caja.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Else : ExpertisApp.GenerateMessage("Debe de seleccionar el Centro Gestión.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub
#End Region

End Class
