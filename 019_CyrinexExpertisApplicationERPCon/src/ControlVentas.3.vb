' Implements part of the ControlVentas point-of-sale form: the side buttons that open the
' customer-data, warehouse, parked-ticket and payment-method dialogs, and the start-up routines
' that set fonts, layout, the management center, till and record filter, and the family button
' panel. Each dialog works on the shared MStTPVInfo object, which is handed to it and, on OK,
' taken back, and flags the dialog sets on it decide whether the form saves, recalculates or
' requeries afterwards. LoadDiseñoInicial creates that object and LoadDatosIniciales fills it, so
' the second must run after the first. Family buttons raise CargarDatos, which ProcesoLoadButtons
' routes to loading articles or processing one article. Option Compare Text makes string
' comparisons here, such as the till name check, ignore case.
Option Compare Text

Imports System.IO
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

#Region "Partial: ControlVentas < SimpleMnto"
Partial Public Class ControlVentas
    Inherits SimpleMnto

#Region "Declarations"

#End Region

#Region "Artículos"

#Region "Datos Cliente"
    ''' <summary>
    ''' Opens the customer-data dialog over the current sale and, on OK, applies the result
    ''' according to the mode flag the dialog set, checked in order: invoice generation, invoice
    ''' address change, amount update, then rate update; only the first true flag is handled.
    ''' </summary>
    Private Sub BtnDatosCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDatosCliente.Click
        Dim frm As New frmDatosCliente
        Dim Columna As DataColumn

        ' Unless the record is already in Modification state, the Ok command runs first, so the
        ' dialog receives the header row as it stands after that command.
        If Me.RecordsState <> Cyrinex.Expertis.Engine.UI.RecordsState.Modification Then Me.Ok.InvokeOnClick()

        ' The dialog sees the current header row and the grid's lines table through MStTPVInfo;
        ' the cast throws if the grid is bound to something other than a DataTable.
        MStTPVInfo.DrCabecera = CurrentRow
        MStTPVInfo.DtLineas = CType(GrdTPV.DataSource, DataTable)

        frm.TPVInfo = MStTPVInfo

        ' On cancel nothing below runs and MStTPVInfo is not reassigned from the dialog.
        If frm.ShowDialog = DialogResult.OK Then
            MStTPVInfo = frm.TPVInfo

            If MStTPVInfo.ModoGeneraFactura Then
                ' Copies every column of the current row by name from the dialog's header row;
                ' that row must contain each of these columns, since DataRow.Item with an unknown
                ' name throws.
                For Each Columna In CurrentRow.Table.Columns

                    Me.CurrentRow.Item(Columna.ColumnName) = MStTPVInfo.DrCabecera.Item(Columna.ColumnName)

                Next
                ' The grid is rebound to the dialog's lines before UpdateData(True), so that call
                ' works on the lines the dialog returned.
                Me.GrdTPV.DataSource = MStTPVInfo.DtLineas
                Me.UpdateData(True)

                Me.ComprobarEstadoVentana()
                Me.ActualizarImportes()

                ' The invoice button is clicked only when enabled; ConfigTPVDesconectado disables
                ' it in disconnected mode, so there no invoice click happens.
                If Me.btnFactura.Enabled Then Me.btnFactura.PerformClick()

                ' The flag lives on the shared MStTPVInfo, so it is cleared before the requery;
                ' left set, it would still be true when the next dialog receives the object.
                MStTPVInfo.ModoGeneraFactura = False
                Me.Requery.InvokeOnClick()
            ElseIf MStTPVInfo.ModoCambioDireccionFra Then

                ' Address change: the same copy, rebind and UpdateData as the invoice branch, but
                ' without checking the window state, recalculating totals or clicking the invoice
                ' button.
                For Each Columna In CurrentRow.Table.Columns

                    Me.CurrentRow.Item(Columna.ColumnName) = MStTPVInfo.DrCabecera.Item(Columna.ColumnName)

                Next

                Me.GrdTPV.DataSource = MStTPVInfo.DtLineas
                Me.UpdateData(True)

                MStTPVInfo.ModoCambioDireccionFra = False
                Me.Requery.InvokeOnClick()

            ElseIf MStTPVInfo.ModoActualizarImportes = True Then

                ' Amount update: after copying, rebinding and UpdateData, ActualizarImportes
                ' recalculates the totals before the flag is cleared and the record is requeried.
                For Each Columna In CurrentRow.Table.Columns
                    Me.CurrentRow.Item(Columna.ColumnName) = MStTPVInfo.DrCabecera.Item(Columna.ColumnName)
                Next
                Me.GrdTPV.DataSource = MStTPVInfo.DtLineas
                Me.UpdateData(True)

                ActualizarImportes()

                MStTPVInfo.ModoActualizarImportes = False
                Me.Requery.InvokeOnClick()

            ElseIf MStTPVInfo.ModoActualizarTarifa = True Then

                ' Rate update: the row and lines are copied and rebound, but UpdateData and
                ' Requery are not called, so the changes stay in the form's current row and grid
                ' while the user keeps editing.
                For Each Columna In CurrentRow.Table.Columns
                    Me.CurrentRow.Item(Columna.ColumnName) = MStTPVInfo.DrCabecera.Item(Columna.ColumnName)
                Next
                Me.GrdTPV.DataSource = MStTPVInfo.DtLineas

                ' ComprobarEstadoVentana is called only while entering a new record whose header
                ' from the dialog already has a vendor.
                If Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.DataEntry AndAlso _
                    Length(MStTPVInfo.DrCabecera.Item("IDVendedor")) > 0 Then

                    ComprobarEstadoVentana()

                End If

                ' New grid lines take the header's payment method as their default IDFormaPago.
                Me.GrdTPV.Columns.Item("IDFormaPago").DefaultValue = MStTPVInfo.DrCabecera.Item("IDFormaPago")

                ActualizarImportes()

                GrdTPV.Focus()
            End If

            ' Runs after any OK, flagged or not; each flagged branch above replaces the grid's
            ' DataSource, and the grid format is reapplied afterwards.
            Me.LoadFormatGridTPV()

        End If

    End Sub
#End Region

#Region "Gestión de Almacén"
    Private Sub BtnGestionAlmacen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnGestionAlmacen.Click
        Me.GestionAlmacenYSolicitudTransferencia()
    End Sub

    ''' <summary>
    ''' Overridable so a derived form can change how warehouse management and transfer requests are
    ''' opened; here it only shows frmGestionAlmacen with the shared info and ignores the dialog's
    ''' result.
    ''' </summary>
    Protected Overridable Sub GestionAlmacenYSolicitudTransferencia()
        Dim FrmAlmacen As New frmGestionAlmacen

        FrmAlmacen.TPVInfo = MStTPVInfo
        FrmAlmacen.ShowDialog()

    End Sub

#End Region

#Region "Tickets aparcados"
    ''' <summary>
    ''' Lets the user pick a parked sale and, on OK, moves to it; MStTPVInfo.ModoBusquedaAlbaran
    ''' carries the chosen delivery-note id, with -1 meaning there is nothing to load.
    ''' </summary>
    Private Sub BtnTicketsAparcados_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTicketsAparcados.Click
        Dim FrmListadoAparcados As New frmTicketsAparcados

        ' Nueva Venta aparcada
        FrmListadoAparcados.TPVInfo = MStTPVInfo

        If FrmListadoAparcados.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' Another sale may be loaded only when the current one is in Modification state and is
            ' already finished: ticket generated, invoice generated, or itself parked.
            MStTPVInfo = FrmListadoAparcados.TPVInfo

            ' La Venta Actual está Aparcada o Impresa si hay Factura generada . Se puede Sacar de Aparcados
            If Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.Modification AndAlso _
                ((Me.ComprobarTicketGenerado = True) OrElse (Me.ComprobarFacturaGenerada = True) OrElse _
                (Me.CurrentRow.Item("Aparcado") = True)) Then

                ' Both checks are needed: Length rejects an empty value, and -1 is the value
                ' stored after a previous jump, so neither triggers navigation.
                If Length(MStTPVInfo.ModoBusquedaAlbaran) > 0 AndAlso _
                    MStTPVInfo.ModoBusquedaAlbaran <> -1 Then

                    ' Moves to the first record whose IDAlbaran equals the chosen id.
                    Me.GotoRecord(Cyrinex.Expertis.Engine.DataProviderActions.First, _
                    New Cyrinex.Expertis.Engine.FilterItem("IDAlbaran", FilterOperator.Equal, MStTPVInfo.ModoBusquedaAlbaran), Nothing)

                    ' Estableccemos el foco en las líneas del albarán
                    GrdTPV.Focus()
                    ' Places the grid cursor at row -1, column 4 for line entry, then resets the
                    ' id to -1 so the same note is not loaded again on the next OK.
                    GrdTPV.Row = -1
                    GrdTPV.Col = 4
                    MStTPVInfo.ModoBusquedaAlbaran = -1

                End If

            Else
                ' Reached when the current sale is not in Modification state, or has no ticket, no
                ' invoice and is not parked; the chosen parked sale is then not loaded.
                Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("No se puede cargar el Albarán aparcado. No se ha cobrado la venta Actual todavía.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        End If

    End Sub
#End Region

#Region "Formas Pago"
    ''' <summary>
    ''' Opens split-payment handling; on OK the returned info replaces MStTPVInfo, and a requery
    ''' follows only when the dialog reports that a payment method was deleted.
    ''' </summary>
    Private Sub BtnFormasPago_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnFormasPago.Click

        ' Usando nuevo tratamiento de Formas de Pago Fraccionado

        Dim FrmFormasPago As New frmFormasPago

        FrmFormasPago.TPVInfo = MStTPVInfo

        If FrmFormasPago.ShowDialog() = Windows.Forms.DialogResult.OK Then
            MStTPVInfo = FrmFormasPago.TPVInfo
            If MStTPVInfo.ModoBorradoFormaPago = True Then
                Me.Requery.InvokeOnClick()
            End If

        End If

    End Sub

#End Region

#End Region

#Region "Carga de Información Inicial"
    ''' <summary>
    ''' Sets bold Verdana fonts and colours: sale buttons at 7pt, the printed-ticket label at 10pt
    ''' in green and hidden, the totals boxes at 16pt in blue, and the section titles at 12pt.
    ''' </summary>
    Private Sub LoadFonts()

        Dim myFont As New Font("Verdana", 7, FontStyle.Bold)
        Dim myFontImp As New Font("Verdana", 10, FontStyle.Bold)
        Dim myFontTotales As New Font("Verdana", 16, FontStyle.Bold)
        Dim myFontTitulo As New Font("Verdana", 12, FontStyle.Bold)

        Me.btnNuevaVenta.Font = myFont
        Me.btnTicket.Font = myFont
        Me.btnFactura.Font = myFont
        Me.btnPagoEfectivo.Font = myFont
        Me.btnPagoTarjeta.Font = myFont
        Me.btnAsigPuntos.Font = myFont
        Me.BtnMultFormasPago.Font = myFont
        Me.BtnAparcarAlbaran.Font = myFont
        Me.btnPagoPorCliente.Font = myFont

        Me.lblTicketImpreso.Font = myFontImp
        Me.lblTicketImpreso.Visible = False
        Me.lblTicketImpreso.ForeColor = Color.Green

        Me.FrmSep1.BackColor = Color.Black
        Me.FrmSep2.BackColor = Color.Black
        Me.FrmSep3.BackColor = Color.Black

        Me.NtbImpTotalA.Font = myFontTotales
        Me.TxtCobrado.Font = myFontTotales
        Me.TxtDevolver.Font = myFontTotales

        Me.NtbImpTotalA.ForeColor = Color.Blue
        Me.TxtCobrado.ForeColor = Color.Blue
        Me.TxtDevolver.ForeColor = Color.Blue

        Me.LblTituloArticulos.Font = myFontTitulo
        Me.LblTituloFamilias.Font = myFontTitulo


    End Sub
    ''' <summary>
    ''' Creates a new ClsTPVInfo for MStTPVInfo and sets the layout options; LoadDatosIniciales
    ''' fills fields of this object, so calling this after it would discard those values.
    ''' </summary>
    Private Sub LoadDiseñoInicial()
        Dim objParam As New Cyrinex.Expertis.Business.General.Parametro

        MStTPVInfo = New ClsTPVInfo

        ' OptionCajaActiva stays at the ClsTPVInfo default unless the CajaActiva parameter is on.
        If objParam.CajaActiva Then
            ' Activar Cajón ritmo de Parámetro CajaActiva
            MStTPVInfo.OptionCajaActiva = True
        End If

        ' Inicializaciones de Visor y Ticket Desactivados de Momento
        MStTPVInfo.OptionVisor = False
        MStTPVInfo.OptionTicket = True

        ' OptionButtons holds a CheckState; Checked converts to True in the IIf below, which
        ' decides whether the article button frame is shown.
        MStTPVInfo.OptionButtons = IIf(objParam.TPVBotones, CheckState.Checked, CheckState.Unchecked)

        ' Mostramos el control de Artículos en base a la variable del parámetro TPVBotones
        FrmArticulos.Visible = IIf(MStTPVInfo.OptionButtons, True, False)

        ' Cargamos las Familias de Artículos 
        Me.PnlFamilias.Visible = True
        ' The family panel is shown and brought to the front, and the article panel is hidden;
        ' LoadFamiliaArticulos then fills the family buttons.
        Me.PnlFamilias.BringToFront()
        Me.PnlArticulos.Visible = False
        Me.LoadFamiliaArticulos()

        ' Desactivamos ciertos Botones del ToolBar
        ConfigTPVDesconectado()

        ' Hides search, new-row, print, actions and record-navigation commands on the first
        ' command bar, so these toolbar routes are not offered in the sales window.
        UiCommandManager1.CommandBars(0).Commands("Search").Visible = Janus.Windows.UI.InheritableBoolean.False
        UiCommandManager1.CommandBars(0).Commands("Find").Visible = Janus.Windows.UI.InheritableBoolean.False
        UiCommandManager1.CommandBars(0).Commands("FindText").Visible = Janus.Windows.UI.InheritableBoolean.False
        UiCommandManager1.CommandBars(0).Commands("NewRow").Visible = Janus.Windows.UI.InheritableBoolean.False
        UiCommandManager1.CommandBars(0).Commands("Print").Visible = Janus.Windows.UI.InheritableBoolean.False
        UiCommandManager1.CommandBars(0).Commands("ExecuteActions").Visible = Janus.Windows.UI.InheritableBoolean.False
        UiCommandManager1.CommandBars(0).Commands("GoFirst").Visible = Janus.Windows.UI.InheritableBoolean.False
        UiCommandManager1.CommandBars(0).Commands("GoPrevious").Visible = Janus.Windows.UI.InheritableBoolean.False
        UiCommandManager1.CommandBars(0).Commands("GoNext").Visible = Janus.Windows.UI.InheritableBoolean.False
        UiCommandManager1.CommandBars(0).Commands("GoLast").Visible = Janus.Windows.UI.InheritableBoolean.False

    End Sub

    ''' <summary>
    ''' Resolves the management center, till, vendor and record filter. With Params, a Hashtable,
    ''' the values come from the caller and fall back to the user's center; without them the user
    ''' confirms them in frmSeleccionCentroGestion.
    ''' </summary>
    Private Sub LoadDatosIniciales()
        Dim dt As DataTable
        Dim dtCentro As DataTable
        Dim objFilIDAgente As New Filter
        objFilIDAgente.Add(New GuidFilterItem("IDUsuario", ExpertisApp.Token.UserID))

        ' recuperamos el tipo de línea por defecto

        MStTPVInfo.TipoLinea = ExpertisApp.ExecuteTask(Of Object, String)(AddressOf Cyrinex.Expertis.Business.Negocio.TipoLinea.TipoLineaPorDefecto, New Object)

        ' Comprobamos si el almacén tiene Centro de Gestión 

        If Not IsNothing(Me.Params) Then
            ' A missing IDCentroGestion key yields Nothing, which CStr turns into an empty string,
            ' so the user-center fallback below applies; IDTPV is taken only when the key is
            ' present.
            Dim Params As Hashtable = CType(Me.Params, Hashtable)

            MStTPVInfo.CentroGestion = (CStr(Params("IDCentroGestion")))

            If Params.ContainsKey("IDTPV") Then
                MStTPVInfo.Caja = (CStr(Params("IDTPV")))
            End If

            If Len(MStTPVInfo.CentroGestion) = 0 Then
                ' Looks up the center linked to the current user id; only the first row is used,
                ' and an empty value is ignored.
                dt = New Cyrinex.Expertis.Business.Negocio.UsuarioCentroGestion().Filter(objFilIDAgente, Nothing, Nothing)

                If Not (IsNothing(dt) OrElse _
                        dt.Rows.Count <= 0 OrElse _
                        Length(dt.Rows(0).Item("IDCentroGestion")) = 0) Then

                    ' si el usuario tiene un centro de gestion asociado se coge

                    MStTPVInfo.CentroGestion = CStr(dt.Rows(0).Item("IDCentroGestion"))

                End If


            End If

            Me.MyAdvArt.EntityName = "Articulo"
            Me.MyAdvArt.ViewName = "AdvArticulo"

        Else

            dt = New Cyrinex.Expertis.Business.Negocio.UsuarioCentroGestion().Filter(objFilIDAgente, Nothing, Nothing)

            If Not (IsNothing(dt) OrElse _
                    dt.Rows.Count <= 0 OrElse _
                    Length(dt.Rows(0).Item("IDCentroGestion")) = 0) Then

                ' si el usuario tiene un centro de gestion asociado se coge

                MStTPVInfo.CentroGestion = CStr(dt.Rows(0).Item("IDCentroGestion"))

            End If

            ' Pedimos el Centro de Gestión Activo en la ventana de TPV

            If Len(MStTPVInfo.CentroGestion) = 0 Then

                ' If exactly one management center exists it is chosen; with none or several the
                ' value stays empty and the selection dialog opens blank.
                dtCentro = New Cyrinex.Expertis.Business.Negocio.CentroGestion().Filter()

                ' Si solo existe Un Almacén , me toma el del CG automáticamente
                If dtCentro.Rows.Count = 1 Then

                    MStTPVInfo.CentroGestion = CStr(dtCentro.Rows(0).Item("IDCentroGestion"))

                End If

            End If

            If Len(MStTPVInfo.CentroGestion) > 0 Then

                ' With a known center the dialog opens pre-filled with it, and the user confirms
                ' center, vendor and till; cancelling blocks the window.
                Dim frm As New frmSeleccionCentroGestion

                frm.CentroGestion = MStTPVInfo.CentroGestion

                If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    MStTPVInfo.CentroGestion = frm.CentroGestion
                    MStTPVInfo.Vendedor = frm.Vendedor
                    MStTPVInfo.Caja = frm.Caja

                    ' Comprobamos que la Caja exista en la Tabla de PCCentroGestion y sino es así Bloquemos la Ventana
                    ComprobarCajasTPV()
                    ActivarDesactivarControls(ModoVentana.Inicio)

                    Dim fil As New Filter

                    ' Limits the form to sales that have a vendor and belong to the chosen center,
                    ' for example only rows where IDVendedor is not null and IDCentroGestion
                    ' equals that center.
                    fil.Add(New IsNullFilterItem("IDVendedor", False))
                    fil.Add("IDCentroGestion", MStTPVInfo.CentroGestion)

                    Me.FilterCriteria = fil

                Else
                    ExpertisApp.GenerateMessage("Debe completar la configuración para realizar ventas.", _
                                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ActivarDesactivarControls(ModoVentana.Bloqueo)
                End If
            Else
                Dim frm As New frmSeleccionCentroGestion

                If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    MStTPVInfo.CentroGestion = frm.CentroGestion
                    ' The blank-dialog path also stores the center description shown in the
                    ' dialog, which the pre-filled path does not.
                    MStTPVInfo.DescCentroGestion = frm.txtCentroGestion.Text
                    MStTPVInfo.Vendedor = frm.Vendedor
                    MStTPVInfo.Caja = frm.Caja


                    Dim fil As New Filter

                    fil.Add(New IsNullFilterItem("IDVendedor", False))
                    fil.Add("IDCentroGestion", MStTPVInfo.CentroGestion)

                    Me.FilterCriteria = fil
                    ComprobarCajasTPV()
                    ActivarDesactivarControls(ModoVentana.Inicio)

                Else
                    ExpertisApp.GenerateMessage("Debe Completar la configuración para realizar las ventas.", _
                                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                    ActivarDesactivarControls(ModoVentana.Bloqueo)
                End If

            End If

            ' The provisional counter is read from the parameters only on this path without
            ' Params.
            mIDContadorProvisional = (New Cyrinex.Expertis.Business.General.Parametro).ContadorProvisionalTPV

            Me.MyAdvArt.EntityName = "Articulo"
            Me.MyAdvArt.ViewName = "AdvArticulo"
        End If

    End Sub

    ' Comprobar la Caja de TPV Configurada es Correcta para el Centro de Gestión Configurado.
    Private Sub ComprobarCajasTPV()

        ' Checks that a PCCentroGestion row links the chosen till to the chosen center.
        Dim dt As DataTable
        Dim objFil As New Filter

        objFil.Add("IDTPV", FilterOperator.Equal, MStTPVInfo.Caja)
        objFil.Add("IDCentroGestion", FilterOperator.Equal, MStTPVInfo.CentroGestion)

        dt = New Cyrinex.Expertis.Business.TPV.PCCentroGestion().Filter(objFil, Nothing, Nothing)

        If dt Is Nothing OrElse _
            dt.Rows.Count = 0 Then
            ' el User no ha seleccinado la caja por defecto correcta y no tiene Permiso
            If MStTPVInfo.Caja <> ExpertisApp.ComputerName Then
                ' A till with no such row is blocked only when its name differs from the computer
                ' name; under Option Compare Text that comparison ignores case, so a till named
                ' like this machine passes without a row.
                ExpertisApp.GenerateMessage("No se ha encontrado la Caja en el Centro de Gestión.", _
                                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ActivarDesactivarControls(ModoVentana.Bloqueo)
            End If
        End If

    End Sub

    Private Sub ConfigTPVDesconectado()

        ' Disconnected mode disables invoicing, points assignment and the options frame; otherwise
        ' all three are enabled, and the invoice step in BtnDatosCliente_Click depends on this.
        If mblnTPVDESCONECTADO = True Then
            Me.btnFactura.Enabled = False
            Me.btnAsigPuntos.Enabled = False
            Me.FrmOpcionesTPV.Enabled = False
        Else
            Me.btnFactura.Enabled = True
            Me.btnAsigPuntos.Enabled = True
            Me.FrmOpcionesTPV.Enabled = True
        End If

    End Sub

    Private Sub LoadGridActions()

        ' Adds a grid action that opens the article of the selected line.
        Me.GrdTPV.Actions.Add("Abrir Artículo", _
                            AddressOf Me.AccionAbrirArticulo, _
                            ExpertisApp.GetIcon("xArticulos.ico", Nothing))
    End Sub

    Private Sub AccionAbrirArticulo()
        ' Opens the MARTICULO form filtered to the line's IDArticulo; lines without an article do
        ' nothing.
        If Length(Me.GrdTPV.GetValue("IDArticulo")) > 0 Then

            ExpertisApp.OpenForm("MARTICULO", New StringFilterItem("IDArticulo", FilterOperator.Equal, Me.GrdTPV.GetValue("IDArticulo")), Nothing, Nothing)

        End If
    End Sub

#Region "Carga Familia Artículos"

    Private Sub LoadFamiliaArticulos()

        Dim ctrBtn As ctrlButton
        Dim dt As DataTable
        Dim be As New BE.DataEngine


        ' Clears the panel first so that reloading does not duplicate buttons.
        Me.FlowPnlFamilias.Controls.Clear()

        ' One button per row of vFrmMntoTPVImgFamilia; each carries IDFamilia in its Tag and in
        ' its text box, so the click can report which family was chosen.
        dt = be.Filter("vFrmMntoTPVImgFamilia", CType(Nothing, IFilter), , "IDFamilia", False, False)

        For Each row As DataRow In dt.Select()

            ctrBtn = New ctrlButton

            ' Families with a photo get it scaled to the button; those without one show the family
            ' id as 12pt bold text instead.
            If Not IsDBNull(row("Foto")) Then
                Dim butUIButton As Cyrinex.Expertis.Engine.UI.Button = CType(ctrBtn.Controls("BtnImage"), Cyrinex.Expertis.Engine.UI.Button)

                butUIButton.Image = ResizePicture(butUIButton, CType(row("Foto"), Byte()))
                butUIButton.Tag = CType(row("IDFamilia"), Object)

                ctrBtn.Controls("TxtButton").Text = CStr(row("IDFamilia"))
                ctrBtn.Controls("TxtButton").Tag = CType(row("IDFamilia"), Object)

                ctrBtn.Origen = EnumOriginButton.Familia

            Else
                Dim butUIButton As Cyrinex.Expertis.Engine.UI.Button = CType(ctrBtn.Controls("BtnImage"), Cyrinex.Expertis.Engine.UI.Button)

                Dim fontbutt As Font = New Font("Verdana", 12, FontStyle.Bold)

                butUIButton.Image = Nothing
                butUIButton.Text = CStr(row("IDFamilia"))
                butUIButton.Tag = CType(row("IDFamilia"), Object)
                butUIButton.Font = fontbutt

                ctrBtn.Controls("TxtButton").Text = CStr(row("IDFamilia"))
                ctrBtn.Controls("TxtButton").Tag = CType(row("IDFamilia"), Object)
                ctrBtn.Tag = CType(row("IDFamilia"), Object)
                ctrBtn.Origen = EnumOriginButton.Familia

            End If

            ' The button's CargarDatos event passes an id and its origin, Familia here, to
            ' ProcesoLoadButtons.
            AddHandler ctrBtn.CargarDatos, AddressOf ProcesoLoadButtons


            Me.FlowPnlFamilias.Controls.Add(ctrBtn)

        Next

        ' Scrollbars are hidden, and both small and large vertical scroll steps are set to 170.
        Me.FlowPnlFamilias.HorizontalScroll.Visible = False
        Me.FlowPnlFamilias.VerticalScroll.LargeChange = 170
        Me.FlowPnlFamilias.VerticalScroll.SmallChange = 170
        Me.FlowPnlFamilias.VerticalScroll.Visible = False

    End Sub

#End Region

    ''' Retorna  y muestra por pantalla la imagen redimensionada al control donde se asigna
    Private Function ResizePicture(ByVal BtnImage As Cyrinex.Expertis.Engine.UI.Button, ByVal ImgByte As Byte()) As Image
        ' Scales the image down to fit the button while keeping its proportions, width first and
        ' then height; images that already fit keep their size. Example: a 200x100 photo on a
        ' 100x40 button gives width 100 and height 50, then height 40 and width 100*(40/50)=80, so
        ' the result is an 80x40 bitmap.
        Dim memImage As MemoryStream
        Dim imgOrigImage As Image
        Dim imgNewImage As Bitmap
        Dim appGraphics As Graphics
        Dim intNewHeight As Integer
        Dim intNewLenght As Integer
        Dim intOrigHeight As Integer
        Dim intOrigLength As Integer

        ' Cargamos la imagen 
        memImage = New MemoryStream(ImgByte)
        imgOrigImage = Image.FromStream(memImage)

        intOrigLength = imgOrigImage.Width
        intOrigHeight = imgOrigImage.Height

        If intOrigLength > BtnImage.Width Then
            intNewLenght = BtnImage.Width
            ' The / here is floating division, and the product is rounded when assigned back to
            ' the Integer.
            intOrigHeight = intOrigHeight * (intNewLenght / intOrigLength)
        Else
            intNewLenght = intOrigLength
        End If

        ' Compared against the height already scaled by the width step, so this step can only
        ' shrink the image further.
        If intOrigHeight > BtnImage.Height Then
            intNewHeight = BtnImage.Height
            intNewLenght = intNewLenght * (intNewHeight / intOrigHeight)
        Else
            intNewHeight = intOrigHeight
        End If

        imgNewImage = New Bitmap(intNewLenght, intNewHeight)

        ' Buscamos la superficie de dibujo de la imagen
        appGraphics = Graphics.FromImage(imgNewImage)
        ' Y dibujamos la imagen original sobre ella
        appGraphics.DrawImage(imgOrigImage, 0, 0, intNewLenght, intNewHeight)

        appGraphics.Dispose()
        appGraphics = Nothing

        ' The original image and its stream are disposed only after drawing, because an image
        ' loaded with Image.FromStream needs its stream while it is in use; the returned bitmap
        ' belongs to the caller.
        imgOrigImage.Dispose()
        memImage.Dispose()

        Return imgNewImage
    End Function

    ''' Función donde procesa los botones recibidos de la tabla de Imagenes y muestra los Artículos (o Sub-Familias) 
    Private Sub ProcesoLoadButtons(ByVal StrID As String, ByVal IntOrigen As Integer)

        ' Family buttons load that family's articles, article buttons process the article, and any
        ' other origin does nothing.
        Select Case IntOrigen
            Case EnumOriginButton.Familia
                LoadArticulos(StrID)
            Case EnumOriginButton.Articulo
                ProcesarArticulo(StrID)
        End Select

    End Sub

#End Region

End Class
#End Region
