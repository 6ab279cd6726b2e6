' Builds the point-of-sale article button panel, adds articles to the current sale's lines, and
' enables or disables the window's controls for the sale's state. LoadArticulos fills
' FlowPnlArticulos with one ctrlButton per article of a family, each wired to ProcesoLoadButtons
' through its CargarDatos event. ProcesarArticulo adds a grid line for an article or raises the
' quantity of its existing line, and calls CargarDatosVenta to run the AlbaranVentaLinea business
' rules before totals are refreshed. MDblCantidad holds a pending quantity and is reset to 0 after
' each line is added or merged. NavegarFormulario refreshes MStTPVInfo and the grid layout, then
' ComprobarEstadoVentana picks a window mode. Option Compare Text makes string comparisons in this
' file case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Business.TPV
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Security
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Negocio.ConstantBusiness
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Janus.Windows.GridEX.EditControls
Imports Janus.Windows.EditControls
Imports Janus.Windows.CalendarCombo

Partial Public Class ControlVentas
    Inherits SimpleMnto
#Region "Procesos de carga de controles y datos"
#Region "Control Flujo Artículos"

    ''' <summary>
    ''' Replaces the article buttons with those of the family StrIDFamilia, then shows the article
    ''' panel in place of the family panel.
    ''' </summary>
    Private Sub LoadArticulos(ByVal StrIDFamilia As String)

        If FlowPnlArticulos.Controls.Count > 0 Then

            ' Takes a snapshot of the child controls before Clear, so that each button can still
            ' be disposed after it has left the panel.
            Dim Botones(FlowPnlArticulos.Controls.Count - 1) As Control
            FlowPnlArticulos.Controls.CopyTo(Botones, 0)
            ' Unhooks every old button so that ProcesoLoadButtons no longer receives its events;
            ' the loop casts every child to ctrlButton.
            For Each Boton As ctrlButton In FlowPnlArticulos.Controls
                RemoveHandler Boton.CargarDatos, AddressOf ProcesoLoadButtons
            Next
            FlowPnlArticulos.Controls.Clear()
            ' Buttons without a photo (OBtn.Tag set) carry a font created in this method.
            For Each Boton As ctrlButton In Botones
                Dim FntBoton As Drawing.Font = Nothing
                ' Only buttons built without a photo have their own Tag set (see the Else branch
                ' below), and their inner font was created there, so it is read before the button
                ' is disposed and freed afterwards.
                If Boton.Tag IsNot Nothing Then FntBoton = Boton.Controls("BtnImage").Font
                Boton.Dispose()
                If FntBoton IsNot Nothing Then FntBoton.Dispose()
            Next
        End If

        ' Each row of the view for the family becomes one button, in the order the rows are
        ' returned; an empty result leaves the panel empty.
        Dim Dt As DataTable = New DataEngine().Filter("vFrmMntoTPVImgArticulo", New FilterItem("IDFamilia", FilterOperator.Equal, StrIDFamilia))

        For Each DrFila As DataRow In Dt.Select
            Dim OBtn As New ctrlButton()
            ' Rows with a photo show an image produced by ResizePicture from the stored bytes;
            ' rows without one show the article ID as bold text instead.
            If Not IsDBNull(DrFila("Foto")) Then
                Dim BtnImage As Engine.UI.Button = CType(OBtn.Controls("BtnImage"), Engine.UI.Button)
                Dim ByteImagen As Byte() = CType(DrFila!Foto, Byte())
                BtnImage.Image = ResizePicture(BtnImage, ByteImagen)

                ' The article ID is stored on the image button and on the text box, in both its
                ' Text and its Tag.
                BtnImage.Tag = DrFila!IDArticulo
                OBtn.Controls("TxtButton").Text = DrFila!IDArticulo
                OBtn.Controls("TxtButton").Tag = DrFila!IDArticulo
                OBtn.Origen = ctrlButton.Origenes.Articulo
            Else
                Dim BtnImage As Engine.UI.Button = CType(OBtn.Controls("BtnImage"), Engine.UI.Button)
                Dim fntBoton As New Drawing.Font("Verdana", 12, FontStyle.Bold)

                BtnImage.Image = Nothing
                BtnImage.Text = DrFila!IDArticulo
                BtnImage.Tag = DrFila!IDArticulo
                BtnImage.Font = fntBoton
                ' Color holds a Win32 colour integer, so 255 becomes red; when the value is empty,
                ' the button keeps its default back colour.
                If Length(DrFila("Color")) > 0 Then
                    OBtn.BackColor = ColorTranslator.FromWin32(CInt(DrFila("Color")))
                End If
                OBtn.Controls("TxtButton").Text = DrFila!IDArticulo
                OBtn.Controls("TxtButton").Tag = DrFila!IDArticulo
                OBtn.Tag = DrFila!IDArticulo
                OBtn.Origen = ctrlButton.Origenes.Articulo
            End If
            AddHandler OBtn.CargarDatos, AddressOf ProcesoLoadButtons
            FlowPnlArticulos.Controls.Add(OBtn)
        Next

        ' Both scroll bars are hidden, and each scroll step, small or large, moves 170 pixels.
        FlowPnlArticulos.HorizontalScroll.Visible = False
        FlowPnlArticulos.VerticalScroll.LargeChange = 170
        FlowPnlArticulos.VerticalScroll.SmallChange = 170
        FlowPnlArticulos.VerticalScroll.Visible = False

        PnlArticulos.Visible = True
        PnlArticulos.BringToFront()

        PnlFamilias.Visible = False

    End Sub

#End Region

#Region "Control Proceso de Venta"

    ''' <summary>
    ''' Adds one article to the sale shown in GrdTPV. It only works once a seller is chosen;
    ''' otherwise it shows a warning and changes nothing.
    ''' </summary>
    Private Sub ProcesarArticulo(ByVal StrID As String)

        If Length(Me.advIdVendedor.Value) > 0 Then

            Dim DtLineas As DataTable = CType(GrdTPV.DataSource, DataTable)
            If (Not DtLineas Is Nothing AndAlso DtLineas.Rows.Count > 0) Then
                ' Looks for an existing line for the same article, so that repeated clicks add to
                ' its quantity instead of adding a new line.
                Dim DrLinea() As DataRow = DtLineas.Select("IDArticulo = '" & StrID & "'")
                If DrLinea.Length > 0 Then
                    ' A line with lots already assigned is left untouched; in that case the
                    ' pending MDblCantidad is not reset.
                    If Nz(DrLinea(0)("NumLotesAsignados"), 0) = 0 Then
                        ' With a pending quantity of 0 the line gains 1; with a pending 3, a
                        ' QServida of 2 becomes 5.
                        DrLinea(0)("QServida") += IIf(Me.MDblCantidad = 0, 1, Me.MDblCantidad)
                        ' False skips the article rule and reruns only the quantity rule, so
                        ' prices and discounts already on the line are kept.
                        CargarDatosVenta(DrLinea(0), False)
                        ' The DataTable is assigned again so the grid shows the changed line.
                        Me.GrdTPV.DataSource = DtLineas
                        Me.MDblCantidad = 0
                    End If
                Else
                    ' Builds a detached row whose defaults come from the header in CurrentRow:
                    ' warehouse, payment method, payment terms and rate.
                    Dim DrFila As DataRow = DtLineas.NewRow

                    DrFila("IDArticulo") = StrID
                    DrFila("QServida") = IIf(Me.MDblCantidad = 0, 1, Me.MDblCantidad)
                    DrFila("UdValoracion") = 1
                    DrFila("Regalo") = False
                    DrFila("PuntosUtilizados") = 0
                    DrFila("IDAlmacen") = Me.CurrentRow("IDAlmacen")
                    DrFila("IDFormaPago") = Me.CurrentRow("IDFormaPago")
                    DrFila("IDCondicionPago") = Me.CurrentRow("IDCondicionPago")
                    DrFila("IDTipoLinea") = Me.MStTPVInfo.TipoLinea
                    DrFila("DtoProntoPago") = 0
                    DrFila("IDTarifa") = Me.CurrentRow("IDTarifa")

                    ' True runs the IDArticulo rule first, which fills the article data, and then
                    ' the QServida rule.
                    CargarDatosVenta(DrFila, True)
                    ' A new row is added from DrFila's values, so DrFila itself stays detached
                    ' from the table.
                    DtLineas.Rows.Add(DrFila.ItemArray)
                    Me.GrdTPV.DataSource = DtLineas
                    Me.MDblCantidad = 0
                End If

            Else
                ' Same defaults as above, used when the grid's table has no lines yet.
                Dim drFila As DataRow = DtLineas.NewRow

                drFila("IDArticulo") = StrID
                drFila("QServida") = IIf(Me.MDblCantidad = 0, 1, Me.MDblCantidad)
                drFila("UdValoracion") = 1
                drFila("Regalo") = False
                drFila("PuntosUtilizados") = 0
                drFila("IDAlmacen") = Me.CurrentRow("IDAlmacen")
                drFila("IDFormaPago") = Me.CurrentRow("IDFormaPago")
                drFila("IDCondicionPago") = Me.CurrentRow("IDCondicionPago")
                drFila("IDTipoLinea") = Me.MStTPVInfo.TipoLinea
                drFila("DtoProntoPago") = 0
                drFila("IDTarifa") = Me.CurrentRow("IDTarifa")

                CargarDatosVenta(drFila, True)
                DtLineas.Rows.Add(drFila.ItemArray)
                Me.GrdTPV.DataSource = DtLineas
                Me.MDblCantidad = 0
            End If
            ' Totals are recalculated on every path with a seller set, including the case where a
            ' line with assigned lots was skipped.
            ActualizarImportes()
        Else
            ExpertisApp.GenerateMessage("No se pueden agregar artículos a la venta. Establezca primero un vendedor.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Runs AlbaranVentaLinea business rules on a line row, with the sale header and its
    ''' FechaAlbaran (passed as Fecha) as context, and copies the results back into DrDatos.
    ''' </summary>
    Private Sub CargarDatosVenta(ByRef DrDatos As DataRow, ByVal DatosArticulo As Boolean)

        Dim BE As BusinessData
        Dim BEPar As BusinessData

        Dim BusinessALV As New AlbaranVentaLinea

        ' Renames the table the row belongs to, which here is the grid's lines table, so the name
        ' stays on that table.
        DrDatos.Table.TableName = "AlbaranVentaLinea"
        BE = New BusinessData(DrDatos)
        BEPar = New BusinessData(Me.CurrentRow)
        BEPar.Add("Fecha", Me.CurrentRow("FechaAlbaran"))

        If DatosArticulo Then
            BE = BusinessALV.ApplyBusinessRule("IDArticulo", DrDatos("IDArticulo"), BE, BEPar)
            For Each column As DataColumn In DrDatos.Table.Columns
                ' Only non-empty rule results are copied back, so a rule that leaves a field empty
                ' never clears a value already on the row.
                If Length(BE(column.ColumnName)) > 0 Then DrDatos(column.ColumnName) = BE(column.ColumnName)
            Next
        End If

        ' The quantity rule always runs, on the BusinessData already updated by the article rule
        ' when one was applied.
        BE = BusinessALV.ApplyBusinessRule("QServida", DrDatos("QServida"), BE, BEPar)
        For Each column As DataColumn In DrDatos.Table.Columns
            If Length(BE(column.ColumnName)) > 0 Then DrDatos(column.ColumnName) = BE(column.ColumnName)
        Next

    End Sub

#End Region

    ''' <summary>
    ''' Refreshes the window after moving to another sale: it clears the F11-on-price flag, reloads
    ''' the shared state and grid layout, sets the mode, and recomputes totals and promotions.
    ''' </summary>
    Private Sub NavegarFormulario()
        Me.mblnPulsarF11EnPrecio = False
        LoadTPVInfo()
        LoadFormatGridTPV()
        ComprobarEstadoVentana()
        ActualizarImportes()
        ComprobarEstadosPromocion()
    End Sub

    Private Sub LoadTPVInfo()

        MStTPVInfo.DrCabecera = Me.CurrentRow
        MStTPVInfo.DtLineas = CType(GrdTPV.DataSource, DataTable)
        ' The numeric Estado of the header is turned into its description from the
        ' enumavcEstadoFactura enumeration and shown in ULblEstado.
        MStTPVInfo.EstadoFactura = CommonMembers.RecuperarDescripcionEnumerado("enumavcEstadoFactura", CInt(Me.CurrentRow("Estado")))

        Me.ULblEstado.Text = MStTPVInfo.EstadoFactura
    End Sub

    Private Sub LoadFormatGridTPV()

        ' OptionTicket switches between the PVP pair of columns and the Precio/Importe pair;
        ' exactly one pair is visible.
        Me.GrdTPV.Columns("PVP").Visible = MStTPVInfo.OptionTicket
        Me.GrdTPV.Columns("Precio").Visible = Not MStTPVInfo.OptionTicket
        Me.GrdTPV.Columns("Importe").Visible = Not MStTPVInfo.OptionTicket
        Me.GrdTPV.Columns("ImportePVP").Visible = MStTPVInfo.OptionTicket
    End Sub

#End Region

#Region "Control visual Controles y estados"

    ''' <summary>
    ''' Runs all four checks even after one fails, so the user may see several messages; it only
    ''' ever sets Cancel to True and never clears it.
    ''' </summary>
    Private Sub ComprobarDatos(ByVal e As System.ComponentModel.CancelEventArgs)

        If Length(CurrentRow("IDDireccion")) = 0 Then
            ExpertisApp.GenerateMessage("La direccion de Cliente es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Cancel = True
        End If

        If Length(advIdVendedor.Value) = 0 Then
            ExpertisApp.GenerateMessage("El vendedor es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Cancel = True
        End If

        If Length(clbFechaAlbaran.Value) = 0 Then
            ExpertisApp.GenerateMessage("La fecha de venta es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Cancel = True
        End If

        If Length(CurrentRow("IDCliente")) = 0 Then
            ExpertisApp.GenerateMessage("El Cliente es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' Returns True when the invoice-line query, built with one IDLineaAlbaran condition per grid
    ''' line, returns any row; with no grid lines it returns False without querying.
    ''' </summary>
    Private Function ComprobarFacturaGenerada() As Boolean

        Dim Fil As New Filter
        For Each OdrEntrada As DataRow In CType(GrdTPV.DataSource, DataTable).Select
            Fil.Add("IDLineaAlbaran", FilterOperator.Equal, OdrEntrada("IDLineaAlbaran"))
        Next
        If Not Fil Is Nothing AndAlso Fil.Count > 0 Then

            Dim Dt As DataTable = New FacturaVentaLinea().Filter(Fil)

            Return IIf(Not Dt Is Nothing AndAlso Dt.Rows.Count > 0, True, False)
        Else
            Return False

        End If

    End Function

    Private Function ComprobarTicketGenerado() As Boolean
        ' Asks Business.TPV.General.ComprobarTicketsGenerados, through ExpertisApp.ExecuteTask,
        ' whether tickets exist for this sale's IDAlbaran.
        Return ExpertisApp.ExecuteTask(Of Integer, Boolean)(AddressOf Business.TPV.General.ComprobarTicketsGenerados, CInt(Me.CurrentRow("IDAlbaran")))
    End Function

    ''' <summary>
    ''' The checks run in a fixed order, and each one that matches applies its mode, so a later mode
    ''' overrides an earlier one: invoiced beats collected, which beats editing.
    ''' </summary>
    Private Sub ComprobarEstadoVentana()

        Dim blnSalir As Boolean = False

        If RecordsState = Engine.UI.RecordsState.Editing OrElse RecordsState = Engine.UI.RecordsState.Detached Then
            ActivarDesactivarControls(ControlVentas.ModoVentana.NuevaModifVta)
            blnSalir = True
        End If

        If ComprobarTicketGenerado() Then
            ActivarDesactivarControls(ControlVentas.ModoVentana.Cobrado)
            blnSalir = True
        End If

        If ComprobarFacturaGenerada() Then
            ActivarDesactivarControls(ControlVentas.ModoVentana.Facturado)
            blnSalir = True
        End If

        ' blnSalir only decides whether the editable mode is applied as the default when no check
        ' matched.
        If Not blnSalir Then ActivarDesactivarControls(ControlVentas.ModoVentana.NuevaModifVta)

        ' A non-null Params locks the new-sale controls; ModoBloqueoVentanaCargaVta then sets
        ' Params to Nothing, so this lock is applied once.
        If Not Params Is Nothing Then ActivarDesactivarControls(ControlVentas.ModoVentana.BloqueoCargaVta)

    End Sub

    ''' <summary>
    ''' Dispatches a window mode to its handler; a value not listed here leaves every control as it
    ''' is.
    ''' </summary>
    Private Sub ActivarDesactivarControls(ByVal IntModo As ModoVentana)
        Select Case IntModo
            Case ModoVentana.InicioVentana
                ModoInicioVentana()
            Case ModoVentana.NuevaModifVta
                ModoNuevaModifVta()
            Case ModoVentana.Cobrado
                ModoCobrado()
            Case ModoVentana.Facturado
                ModoFacturado()
            Case ControlVentas.ModoVentana.BloqueoVentana
                ModoBloqueoVentana()
            Case ControlVentas.ModoVentana.BloqueoCargaVta
                ModoBloqueoVentanaCargaVta()
        End Select
    End Sub

    Private Sub ModoInicioVentana()

        Me.btnNuevaVenta.Enabled = True
        Me.btnTicket.Enabled = False
        Me.btnFactura.Enabled = False
        Me.btnPagoEfectivo.Enabled = False
        Me.btnPagoTarjeta.Enabled = False
        Me.BtnMultFormasPago.Enabled = False
        Me.btnPagoPorCliente.Enabled = False
        Me.BtnAparcarAlbaran.Enabled = False
        Me.btnAsigPuntos.Enabled = False
        Me.pnlTab.Enabled = False
        Me.clbFechaAlbaran.Enabled = False
        Me.advIdVendedor.Enabled = False

    End Sub

    Private Sub ModoBloqueoVentana()

        ' Disables every toolbar command and the whole main panel.
        For Each Cmd As Janus.Windows.UI.CommandBars.UICommand In ToolBar.Commands
            Cmd.IsEnabled = False
        Next
        Me.MainPanel.Enabled = False
    End Sub

    Private Sub ModoBloqueoVentanaCargaVta()

        Params = Nothing

        Me.btnNuevaVenta.Enabled = False
        Me.FrmOpcionesTPV.Enabled = False

    End Sub

    Private Sub ModoNuevaModifVta()

        ' A new sale can only be started from here when the current sale is parked.
        Me.btnNuevaVenta.Enabled = IIf(CType(Me.CurrentRow("Aparcado"), Boolean), True, False)
        Me.btnTicket.Enabled = False
        Me.btnFactura.Enabled = False
        Me.btnPagoEfectivo.Enabled = True
        Me.btnPagoTarjeta.Enabled = True
        Me.BtnMultFormasPago.Enabled = True
        Me.btnPagoPorCliente.Enabled = True
        Me.BtnAparcarAlbaran.Enabled = True

        ' Assigning points is unavailable while the point of sale runs disconnected.
        If mblnTPVDESCONECTADO = True Then
            Me.btnAsigPuntos.Enabled = False
        Else
            Me.btnAsigPuntos.Enabled = True
        End If

        Me.btnCaja.Enabled = True
        Me.btnCalcular.Enabled = True
        Me.clbFechaAlbaran.Enabled = True
        Me.advIdVendedor.Enabled = True
        Me.lblTicketImpreso.Visible = False

        ' These MStTPVInfo flags mark the shop, customer, ticket and address data as editable, and
        ' do not allow deleting payment methods.
        Me.MStTPVInfo.ModoTienda = True
        Me.MStTPVInfo.ModoDatosCliente = True
        Me.MStTPVInfo.ModoTicket = True
        Me.MStTPVInfo.ModoBorrarFormaPago = False

        Me.pnlTab.Enabled = True
        Me.PnlArticulos.Enabled = True
        Me.PnlFamilias.Enabled = True
        Me.GrdTPV.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GrdTPV.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        Me.GrdTPV.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
        Me.BtnCantidad.Enabled = True
        Me.BtnPapelera.Enabled = True

        MStTPVInfo.ModoDatosDireccion = True
    End Sub

    ''' <summary>
    ''' Locks the sale after payment: no more payments, lines or parking, while ticket printing and
    ''' cash stay available.
    ''' </summary>
    Private Sub ModoCobrado()

        Me.btnNuevaVenta.Enabled = True
        Me.btnTicket.Enabled = True
        ' Ticket and gift-ticket printing follow OptionTicket, and the invoice button takes the
        ' opposite value; the voucher ticket depends on ComprobarVales.
        Me.CmdTicket.Enabled = CType(IIf(MStTPVInfo.OptionTicket, Janus.Windows.UI.InheritableBoolean.True, Janus.Windows.UI.InheritableBoolean.False), Janus.Windows.UI.InheritableBoolean)
        Me.CmdTicketRegalo.Enabled = CType(IIf(MStTPVInfo.OptionTicket, Janus.Windows.UI.InheritableBoolean.True, Janus.Windows.UI.InheritableBoolean.False), Janus.Windows.UI.InheritableBoolean)
        Me.CmdTicketVale.Enabled = CType(IIf(ComprobarVales(), Janus.Windows.UI.InheritableBoolean.True, Janus.Windows.UI.InheritableBoolean.False), Janus.Windows.UI.InheritableBoolean)

        Me.btnFactura.Enabled = Not MStTPVInfo.OptionTicket
        Me.btnPagoEfectivo.Enabled = False
        Me.btnPagoTarjeta.Enabled = False
        Me.BtnMultFormasPago.Enabled = False
        Me.btnPagoPorCliente.Enabled = False
        Me.BtnAparcarAlbaran.Enabled = False
        Me.btnAsigPuntos.Enabled = False
        Me.btnCaja.Enabled = True
        Me.btnCalcular.Enabled = True
        Me.clbFechaAlbaran.Enabled = False
        Me.advIdVendedor.Enabled = False
        Me.lblTicketImpreso.Visible = True

        MStTPVInfo.ModoTienda = False
        MStTPVInfo.ModoDatosCliente = False
        MStTPVInfo.ModoTicket = False
        ' Of all the modes shown here, only the collected mode allows payment methods to be
        ' deleted.
        MStTPVInfo.ModoBorrarFormaPago = True

        Me.pnlTab.Enabled = True
        Me.PnlFamilias.Enabled = False
        Me.PnlArticulos.Enabled = False
        Me.GrdTPV.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GrdTPV.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GrdTPV.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.BtnCantidad.Enabled = False
        Me.BtnPapelera.Enabled = False

        MStTPVInfo.ModoDatosDireccion = False
    End Sub

    ''' <summary>
    ''' Mirrors the collected mode for an invoiced sale, but with OptionTicket inverted: ticket
    ''' commands are enabled only when it is False, and the invoice button only when it is True.
    ''' </summary>
    Private Sub ModoFacturado()

        Me.btnNuevaVenta.Enabled = True
        Me.btnTicket.Enabled = True
        Me.CmdTicket.Enabled = CType(IIf(Not (MStTPVInfo.OptionTicket), Janus.Windows.UI.InheritableBoolean.True, Janus.Windows.UI.InheritableBoolean.False), Janus.Windows.UI.InheritableBoolean)
        Me.CmdTicketRegalo.Enabled = CType(IIf(Not (MStTPVInfo.OptionTicket), Janus.Windows.UI.InheritableBoolean.True, Janus.Windows.UI.InheritableBoolean.False), Janus.Windows.UI.InheritableBoolean)
        Me.CmdTicketVale.Enabled = CType(IIf(ComprobarVales(), Janus.Windows.UI.InheritableBoolean.True, Janus.Windows.UI.InheritableBoolean.False), Janus.Windows.UI.InheritableBoolean)

        Me.btnFactura.Enabled = MStTPVInfo.OptionTicket
        Me.btnPagoEfectivo.Enabled = False
        Me.btnPagoTarjeta.Enabled = False
        Me.BtnMultFormasPago.Enabled = False
        Me.btnPagoPorCliente.Enabled = False
        Me.BtnAparcarAlbaran.Enabled = False
        Me.btnAsigPuntos.Enabled = False
        Me.btnCaja.Enabled = True
        Me.btnCalcular.Enabled = True
        Me.clbFechaAlbaran.Enabled = False
        Me.advIdVendedor.Enabled = False
        Me.lblTicketImpreso.Visible = True

        MStTPVInfo.ModoTienda = False
        MStTPVInfo.ModoDatosCliente = False
        MStTPVInfo.ModoTicket = False
        ' Unlike the collected mode, payment methods cannot be deleted once the sale is invoiced.
        MStTPVInfo.ModoBorrarFormaPago = False

        Me.pnlTab.Enabled = True
        Me.PnlFamilias.Enabled = False
        Me.PnlArticulos.Enabled = False
        Me.GrdTPV.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GrdTPV.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.GrdTPV.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
        Me.BtnCantidad.Enabled = False
        Me.BtnPapelera.Enabled = False

        MStTPVInfo.ModoDatosDireccion = False
    End Sub

#End Region
End Class
