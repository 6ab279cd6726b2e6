' Drives the cash count screen: it registers the form and grid actions, fills the filters when the
' screen loads, and sends each action either to a business task or to another form. Grid actions
' read the selected row of the grid that belongs to the active tab and open the matching sales,
' invoice or article form for that ID. The final-balance action first checks the machine's local
' connection parameters, syncing and copying pending tickets when needed, and only then opens
' frmSaldoFinalCaja. The delete, undo and final-balance paths call Execute afterwards to reload
' the screen. Option Compare Text makes this file's string comparisons, such as the alias test and
' the Select Case on tab keys, ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DataAccess
Imports Cyrinex.Expertis.Engine.Enumeradores
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.ControlCajaTickets
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.TPV
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports System.Threading

Partial Public Class CIArqueoCaja
    Inherits CIMntoBase

#Region "Cargar acciones de botones de formulario y Grid"

    ''' <summary>
    ''' Adds the captions to the form action bar in display order, with separators between the
    ''' groups, and then hides the actions that are not offered on this screen.
    ''' </summary>
    Private Sub LoadFormActions()
        Me.FormActions.Add("Arqueo: Saldo Final", New ActionProcedure(AddressOf AccionSaldoFinalCaja), Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("war_into.ico"))
        Me.FormActions.Add("Arqueo: Cierre", New ActionProcedure(AddressOf AccionCierreCaja), Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("box_next.ico"))
        Me.FormActions.Add("Deshacer Arqueo", New ActionProcedure(AddressOf AccionDesCierreCaja), Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("box_previous.ico"))

        Me.AddSeparator()

        Me.FormActions.Add("Eliminar tickets/albaranes aparcados", New ActionProcedure(AddressOf AccionEliminarAlbAparcados), Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("delete.ico"))

        Me.AddSeparator()
        Me.FormActions.Add("Cambiar Contador", New ActionProcedure(AddressOf AccionCambiarContador), Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("cpu_view.ico"))
        Me.FormActions.Add("Gestion Caja", New ActionProcedure(AddressOf AccionGestionCaja), Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("chest.ico"))
        Me.AddSeparator()

        Me.FormActions.Add("Generar Factura", New ActionProcedure(AddressOf AccionGenerarFactura), Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xFacturacionVenta.ico"))
        Me.AddSeparator()

        Me.FormActions.Add("Configuración de la conexión local", New ActionProcedure(AddressOf AccionConfigConexionLocal), Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("server_document.ico"))
        Me.FormActions.Add("Sincronización del servidor con la base de datos local", New ActionProcedure(AddressOf AccionSincronizaConBBDDLocal), Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("server_to_client.ico"))
        Me.FormActions.Add("Actualizar los albaranes generados en base de datos local", New ActionProcedure(AddressOf AccionSincronizaConServidor), Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("server_from_client.ico"))

        ' The lookups use the same caption text passed to FormActions.Add above, so a caption must
        ' be renamed in both places together.
        ExecuteActions.Commands("Arqueo: Cierre").Visible = Janus.Windows.UI.InheritableBoolean.True
        ExecuteActions.Commands("Deshacer Arqueo").Visible = Janus.Windows.UI.InheritableBoolean.True
        ExecuteActions.Commands("Eliminar tickets/albaranes aparcados").Visible = Janus.Windows.UI.InheritableBoolean.False
        ExecuteActions.Commands("Cambiar Contador").Visible = Janus.Windows.UI.InheritableBoolean.False
        ExecuteActions.Commands("Generar Factura").Visible = Janus.Windows.UI.InheritableBoolean.False
        ExecuteActions.Commands("Gestion Caja").Visible = Janus.Windows.UI.InheritableBoolean.False

    End Sub
    ''' <summary>
    ''' The two summary grids and the two sales grids share handlers; AccionAbrirGestionCaja and
    ''' AccionAbrirFactura then read the active tab to decide which grid supplies the row.
    ''' </summary>
    Private Sub LoadGridActions()
        Me.GrdAlbaranesRes.Actions.Add("Abrir Gestión Ventas", New ActionProcedure(AddressOf AccionAbrirGestionCaja), Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xTPVVentas.ico"))
        Me.GrdFacturasRes.Actions.Add("Abrir Factura", New ActionProcedure(AddressOf AccionAbrirFactura), Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xFacturaVenta.ico"))
        Me.GrdVentasAlb.Actions.Add("Abrir Gestión Ventas", New ActionProcedure(AddressOf AccionAbrirGestionCaja), Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xTPVVentas.ico"))
        Me.GrdVentasFact.Actions.Add("Abrir Factura", New ActionProcedure(AddressOf AccionAbrirFactura), Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xFacturaVenta.ico"))
        Me.GrdAlbAparcados.Actions.Add("Abrir Gestión Ventas", New ActionProcedure(AddressOf AccionAbrirControlVentasApar), Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xTPVVentas.ico"))
        Me.GrdAlbNoFacturados.Actions.Add("Abrir Gestión Ventas", New ActionProcedure(AddressOf AccionAbrirControlVentasNoCob), Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xTPVVentas.ico"))
        Me.GrdArticulosTPV.Actions.Add("Abrir Artículo", New ActionProcedure(AddressOf AccionAbrirArticulo), Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xTPVVentas.ico"))
    End Sub

#End Region

#Region "Acciones de botones de formulario y Grid"

    ''' <summary>
    ''' The guard passes if either grid has an IDAlbaran. The tab key then picks the grid to read,
    ''' and a tab other than the two listed opens nothing. The centre and TPV of the row are passed
    ''' as parameters to TPVGV together with the albaran filter.
    ''' </summary>
    Private Sub AccionAbrirGestionCaja()
        If (Length(GrdAlbaranesRes.GetValue("IDAlbaran")) > 0) OrElse (Length(GrdVentasAlb.GetValue("IDAlbaran")) > 0) Then
            Dim htParameters As New Hashtable
            Select Case tbCtlArqueo.SelectedTab.Key
                Case "tbResumenEco"
                    htParameters("IDCentroGestion") = GrdAlbaranesRes.GetValue("IDCentroGestion")
                    htParameters("IDTPV") = GrdAlbaranesRes.GetValue("IDTPV")
                    OpenForm("TPVGV", New FilterItem("IDAlbaran", GrdAlbaranesRes.GetValue("IDAlbaran")), htParameters)
                Case "tbVentasAlb"
                    htParameters("IDCentroGestion") = GrdVentasAlb.GetValue("IDCentroGestion")
                    htParameters("IDTPV") = GrdVentasAlb.GetValue("IDTPV")
                    OpenForm("TPVGV", New FilterItem("IDAlbaran", GrdVentasAlb.GetValue("IDAlbaran")), htParameters)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Like AccionAbrirGestionCaja, but it opens MFACTV filtered by IDFactura, and it does so only
    ''' from the summary tab or the invoiced-sales tab.
    ''' </summary>
    Private Sub AccionAbrirFactura()
        If (Length(GrdFacturasRes.GetValue("IDFactura")) > 0) OrElse (Length(GrdVentasFact.GetValue("IDFactura")) > 0) Then
            Select Case tbCtlArqueo.SelectedTab.Key
                Case "tbResumenEco"
                    OpenForm("MFACTV", New FilterItem("IDFactura", GrdFacturasRes.GetValue("IDFactura")))
                Case "tbVentasFact"
                    OpenForm("MFACTV", New FilterItem("IDFactura", GrdVentasFact.GetValue("IDFactura")))
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Opens the sales form for the selected parked albaran, and only while the tab key is
    ''' "tbAlbApar".
    ''' </summary>
    Private Sub AccionAbrirControlVentasApar()
        If Length(GrdAlbAparcados.GetValue("IDAlbaran")) > 0 Then
            Dim htParameters As New Hashtable
            Select Case tbCtlArqueo.SelectedTab.Key
                Case "tbAlbApar"
                    htParameters("IDCentroGestion") = GrdAlbAparcados.GetValue("IDCentroGestion")
                    htParameters("IDTPV") = GrdAlbAparcados.GetValue("IDTPV")
                    OpenForm("TPVGV", New FilterItem("IDAlbaran", GrdAlbAparcados.GetValue("IDAlbaran")), htParameters)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Reads GrdAlbNoFacturados, but opens the form only when the active tab key is "tbAlbApar";
    ''' under any other tab key it does nothing.
    ''' </summary>
    Private Sub AccionAbrirControlVentasNoCob()

        If Length(GrdAlbNoFacturados.GetValue("IDAlbaran")) > 0 Then
            Dim htParameters As New Hashtable
            Select Case tbCtlArqueo.SelectedTab.Key
                Case "tbAlbApar"
                    htParameters("IDCentroGestion") = GrdAlbNoFacturados.GetValue("IDCentroGestion")
                    htParameters("IDTPV") = GrdAlbNoFacturados.GetValue("IDTPV")
                    OpenForm("TPVGV", New FilterItem("IDAlbaran", GrdAlbNoFacturados.GetValue("IDAlbaran")), htParameters)
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Opens MFACC for the IDFactura of the selected row in GrdDiarioCajaRes, and does nothing when
    ''' that row has no invoice ID.
    ''' </summary>
    Private Sub AccionAbrirFacturaGasto()
        If Length(GrdDiarioCajaRes.GetValue("IDFactura")) > 0 Then
            OpenForm("MFACC", New FilterItem("IDFactura", GrdDiarioCajaRes.GetValue("IDFactura")))
        End If
    End Sub

    ''' <summary>
    ''' Filters the article form with a string equality filter on the selected IDArticulo.
    ''' </summary>
    Private Sub AccionAbrirArticulo()
        If Length(GrdArticulosTPV.GetValue("IDArticulo")) > 0 Then
            OpenForm("MARTICULO", New StringFilterItem("IDArticulo", FilterOperator.Equal, GrdArticulosTPV.GetValue("IDArticulo")))
        End If
    End Sub

#End Region

#Region "Otras Funciones"

    ''' <summary>
    ''' Cargar datos iniciales
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadData()

        ' Buscar parámetro de que nos trae del Cuenta Atrás de Caja
        MDblSaldoInicial = New Parametro().CajaInicial()

        ' Informar de las Fechas DEL DÍA de la Máquina
        ClbFechaAlbDesde.Value = Today.Date
        ' Every date filter starts at today on both ends, so the first search covers a single day.
        ClbFechaAlbHasta.Value = Today.Date
        ClbFechaFacturaDesde.Value = Today.Date
        ClbFechaFacturaHasta.Value = Today.Date
        ClbFechaApunteDesde.Value = Today.Date
        ClbFechaApunteHasta.Value = Today.Date

        ' With Option Compare Text this also matches the alias written in a different case. In
        ' this mode the albaran dates are locked to today and a search is run at once.
        If Me.ProgramInfo.Alias = "CIARQUEOVEND" Then

            ClbFechaAlbDesde.ReadOnly = True
            ClbFechaAlbHasta.ReadOnly = True

            'Ejecuto el botón buscar
            CmdVerFiltros.InvokeOnClick()

            ' Hides the tabs that this mode does not show; the summary, parked and other tabs stay
            ' visible.
            tbCtlArqueo.TabPages("tbVentasFact").TabVisible = False
            tbCtlArqueo.TabPages("tbMovCaja").TabVisible = False
            tbCtlArqueo.TabPages("tbVentasAlb").TabVisible = False
            tbCtlArqueo.TabPages("tbArtTPV").TabVisible = False

            ' Fixes the TPV filter to this computer's name, so this mode only counts its own
            ' machine.
            CmbTPV.ReadOnly = True
            CmbTPV.Text = ExpertisApp.ComputerName()

        End If

        ' Carga los tipos de movimiento de caja
        EnumData.PopulateValueList("enumTipoMovimientoCaja", GrdMovCaja.Columns("IDTipoMovimiento"))

        ' Vamos a cargar los filtros
        UiCommandManager1.CommandBars(0).Commands("CmdVerFiltros").Checked = Janus.Windows.UI.InheritableBoolean.True
        ' Opens the filter panel and checks its toolbar command, so the two stay in the same
        ' state.
        FrmFiltrosArqueo.Visible = True

        ' Each combo gets its own table from a separate call, so a row added to one list never
        ' shows up in the others. The centre used is the text in AdvCentroGestion at load time.
        CmbTPV.DataSource = LoadMaquinas(AdvCentroGestion.Text)
        CmbTPVCierre.DataSource = LoadMaquinas(AdvCentroGestion.Text)
        CmbTPVVentasFact.DataSource = LoadMaquinas(AdvCentroGestion.Text)

        'HACER QUE EL COLOR DE DIFERENCIA SEA ROJO
        LblDiferencia.ForeColor = Drawing.Color.Red

        CmbFacturado.DataSource = EnumData.EnumView("enumBoolean")
        ' Preselects the enumBoolean entry whose value is 0.
        CmbFacturado.Value = 0

    End Sub
    ''' <summary>
    ''' Returns the machines of the given centre and always includes this computer. A Nothing centre
    ''' becomes an empty string in the filter. Example: the centre has PC1 and PC2 and this computer
    ''' is CAJA3, so a third row is appended with IDTPV CAJA3 and IDMaquina Guid.Empty. With no rows
    ''' at all, a new two-column table holds only CAJA3.
    ''' </summary>
    Private Function LoadMaquinas(ByVal StrCentrogest As String) As DataTable
        Dim DtMaquinas As DataTable = New PCCentroGestion().Filter(New FilterItem("IDCentroGestion", FilterOperator.Equal, Nz(StrCentrogest, String.Empty)))

        If Not DtMaquinas Is Nothing AndAlso DtMaquinas.Rows.Count > 0 Then
            ' 2009.06.18. Si no hay ningun pc lo de abajo no se cumple nunca

            Dim rowsMaq As DataRow() = DtMaquinas.Select("IDTPV = '" & Strings.Replace(ExpertisApp.ComputerName(), "'", "''") & "'")
            ' Quotes in the computer name are doubled for DataTable.Select, so a name A'B is
            ' searched as 'A''B'. If the name is not found, it is appended as a machine with no
            ' ID.
            If rowsMaq.Length <= 0 Then
                Dim rowM As DataRow = DtMaquinas.NewRow

                rowM("IDMaquina") = System.Guid.Empty
                rowM("IDTPV") = ExpertisApp.ComputerName()

                DtMaquinas.Rows.Add(rowM)
            End If
            Return DtMaquinas

        Else

            ' Builds only the two columns the combos need and accepts the single row, so the table
            ' comes back unchanged.
            Dim dtEmpty As New DataTable
            dtEmpty.Columns.Add("IDMaquina", GetType(Guid))
            dtEmpty.Columns.Add("IDTPV", GetType(String))

            Dim rowM1 As DataRow = dtEmpty.NewRow

            rowM1("IDMaquina") = System.Guid.Empty
            rowM1("IDTPV") = ExpertisApp.ComputerName()

            dtEmpty.Rows.Add(rowM1)

            dtEmpty.AcceptChanges()

            Return dtEmpty
        End If
    End Function
    ''' <summary>
    ''' Deletes every albaran line in the parked grid's data source, not only the selected rows,
    ''' after a Yes from the user. With an empty or missing source it only warns the user.
    ''' </summary>
    Private Sub AccionEliminarAlbAparcados()

        Dim DtbAlbaranes As DataTable = GrdAlbAparcados.DataSource

        If Not DtbAlbaranes Is Nothing AndAlso DtbAlbaranes.Rows.Count > 0 Then
            If ExpertisApp.GenerateMessage("¿Desea borrar los tickets aparcados en pantalla?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dim dataBorrar As New Business.TPV.AlbaranVentaFormaPago.DataBorrarAlbaranesAparcados
                ' Sizes the array to the row count, so 3 rows give indexes 0 to 2, one entry per
                ' albaran line with its ID and line ID.
                ReDim dataBorrar.Albaranes(DtbAlbaranes.Rows.Count - 1)
                For i As Integer = 0 To DtbAlbaranes.Rows.Count - 1
                    dataBorrar.Albaranes(i).ID = DtbAlbaranes.Rows(i).Item("IDAlbaran")
                    dataBorrar.Albaranes(i).IDLinea = DtbAlbaranes.Rows(i).Item("IDLineaAlbaran")
                Next
                ' Runs the business deletion as a task; the success message and the Execute
                ' refresh follow only if this call returns without throwing.
                ExpertisApp.ExecuteTask(Of Business.TPV.AlbaranVentaFormaPago.DataBorrarAlbaranesAparcados)(AddressOf Business.TPV.AlbaranVentaFormaPago.BorrarAlbaranesAparcados, dataBorrar)
                ExpertisApp.GenerateMessage("Se han borrado correctamente los tickets aparcados.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Execute()
            End If
        Else
            ExpertisApp.GenerateMessage("No hay tickets aparcados en el listado para borrar.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Acts only after a search has been run, and otherwise does nothing without a message. It
    ''' sends the current centre, TPV and albaran date range with ModoArqueo set to False so that
    ''' the business task undoes the close, then reloads the screen.
    ''' </summary>
    Private Sub AccionDesCierreCaja()
        If MBlnConsultaLanzada Then
            Dim data As New Business.TPV.General.DataArqueo
            data.IDCentroGestion = Nz(AdvCentroGestion.Value)
            data.IDTPV = Nz(CmbTPV.Text)
            data.FechaDesde = Nz(ClbFechaAlbDesde.Value)
            data.FechaHasta = Nz(ClbFechaAlbHasta.Value)
            data.ModoArqueo = False

            ExpertisApp.ExecuteTask(Of Business.TPV.General.DataArqueo)(AddressOf Business.TPV.General.ArqueoDesArqueo, data)

            ExpertisApp.GenerateMessage("Se ha deshecho el cierre.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Execute()

        End If

    End Sub

    ''' <summary>
    ''' Needs a centre and a TPV. It loads the local connection parameters for MIDMaquina and syncs
    ''' the local database first when the last sync is older than the from-date and sync is enabled.
    ''' With a local database configured, pending tickets must be copied to the server before the
    ''' balance form opens. Answering No to the copy prompt ends the action without opening that
    ''' form.
    ''' </summary>
    Private Sub AccionSaldoFinalCaja()
        If Length(AdvCentroGestion.Value) > 0 Then
            If Length(CmbTPV.Text) > 0 Then
                Dim datosConexion As New ParametrosConexionLocalTPV.DataFilMaquinaSinc(AdvCentroGestion.Value, MIDMaquina, 0)
                Dim paramConex As dataConexionLocalTPV = Nothing
                Try
                    paramConex = New ParametrosConexionLocalTPV().LoadParametrosMaquinaSincTPV(datosConexion)
                    ' And evaluates both conditions; the date test compares the last sync time
                    ' with the from-date of the albaran filter.
                    If paramConex.FechaUltimaSincronizacion < Nz(ClbFechaAlbDesde.Value) And paramConex.SincronizarBDLocal Then
                        AccionSincronizaConBBDDLocal()
                    End If

                    ' An empty DataBase means there is no local database to check, so the balance
                    ' form opens directly.
                    If Length(paramConex.DataBase) > 0 Then
                        ' The task returns True when the local database still holds tickets that
                        ' the server lacks.
                        If ExpertisApp.ExecuteTask(Of Business.TPV.ParametrosConexionLocalTPV.DataFilMaquinaSinc, Boolean)(AddressOf SincronizacionTPV.ComprobarTicketsPendientes, datosConexion.ParaSincronizacion()) Then
                            ' The extra argument fills the "|" marker in the text, here with a
                            ' line break, just as the copy count fills it in the later message.
                            If ExpertisApp.GenerateMessage("Tiene tickets pendientes de sincronizar sin los cuales no se puede realizar el Saldo Final de Caja.|¿Desea Actualizarlos?",
                                                MessageBoxButtons.YesNo, MessageBoxIcon.Question, vbCrLf) = Windows.Forms.DialogResult.Yes Then

                                'bloqueo el paso, para que no continue el proceso de de cierre hasta que no esten cargados los albaranes en la bbdd remota
                                If ValidarParametrosConexionLocal(paramConex) Then
                                    Dim Titulo As String = "Proceso de Migración de los Albaranes generados en base de batos local"
                                    Dim Mensaje As String = "Copiando Albaranes de la base de batos local al servidor." & vbCrLf & " El proceso puede tardar unos minutos."
                                    Dim ProgresoProceso As New FrmProgresoProceso
                                    ' The progress form runs CopyAlbaranesProc and returns its
                                    ' result as an Object, which is cast to the number of
                                    ' albaranes copied.
                                    Dim ContadorSinc As Integer = CType(ProgresoProceso.Start(New Func(Of Integer)(AddressOf CopyAlbaranesProc), Nothing, Mensaje, Titulo), Integer)
                                    ExpertisApp.GenerateMessage("Se han copiado | Albaranes.", MessageBoxButtons.OK, MessageBoxIcon.Information, ContadorSinc)

                                    Dim oFSaldoFinalCaja As New frmSaldoFinalCaja
                                    ' The form receives only the TPV text and the from-date; the
                                    ' to-date of the filter is not passed.
                                    oFSaldoFinalCaja.IDCaja = CmbTPV.Text 'codigo de la caja
                                    oFSaldoFinalCaja.Fecha = ClbFechaAlbDesde.Value 'fecha del cierre de caja
                                    If oFSaldoFinalCaja.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                                        Execute()
                                    End If
                                Else
                                    ' If the connection settings fail validation, nothing is
                                    ' copied and the balance form stays closed.
                                    ExpertisApp.GenerateMessage("Sincronización cancelada.|No prodrá sincronizar hasta que se configure la conexión local.", MessageBoxButtons.OK, MessageBoxIcon.Information, vbCrLf)
                                End If
                            End If
                        Else
                            Dim oFSaldoFinalCaja As New frmSaldoFinalCaja
                            oFSaldoFinalCaja.IDCaja = CmbTPV.Text 'codigo de la caja
                            oFSaldoFinalCaja.Fecha = ClbFechaAlbDesde.Value 'fecha del cierre de caja
                            If oFSaldoFinalCaja.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                                Execute()
                            End If
                        End If
                    Else
                        Dim oFSaldoFinalCaja As New frmSaldoFinalCaja
                        oFSaldoFinalCaja.IDCaja = CmbTPV.Text 'codigo de la caja
                        oFSaldoFinalCaja.Fecha = ClbFechaAlbDesde.Value 'fecha del cierre de caja
                        If oFSaldoFinalCaja.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                            Execute()
                        End If
                    End If
                Catch ex As Exception
                    ' With the parameters loaded, the error came from the sync, the copy, the
                    ' count or Execute: it is shown and the count is not opened again.
                    If Not paramConex Is Nothing Then
                        ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                    ' When the parameters themselves could not be loaded, the exception does not
                    ' block the count: the balance form opens as if there were no local database.
                    Dim oFSaldoFinalCaja As New frmSaldoFinalCaja
                    oFSaldoFinalCaja.IDCaja = CmbTPV.Text 'codigo de la caja
                    oFSaldoFinalCaja.Fecha = ClbFechaAlbDesde.Value 'fecha del cierre de caja
                    If oFSaldoFinalCaja.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                        Execute()
                    End If
                    'No se ha podido obtener los parametros de la conexion local

                End Try
            Else
                ' The TPV check reads the combo text, so a name typed by hand is accepted even if
                ' it is not in the list.
                ExpertisApp.GenerateMessage("Debe seleccionar una máquina / caja.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            ExpertisApp.GenerateMessage("Debe de seleccionar el Centro Gestión.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub
#End Region

End Class
