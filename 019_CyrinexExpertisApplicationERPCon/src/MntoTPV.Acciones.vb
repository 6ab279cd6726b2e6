Partial Public Class MntoTPV

    ''' <summary>
    ''' The main button the disconnected till (program TPVDESC) turns off: the manual cash movement,
    ''' whose till journal is kept on the server only.
    ''' </summary>
    Protected cnUSERDESCTPV As String = "BtnMvtoCaja"

    ''' <summary>
    ''' The screen's start: the till's parameters, the disconnected mode, the grid's actions, the
    ''' price lists and VAT types, the form and its buttons, then the dialog that chooses centre,
    ''' seller and till (which starts the first sale) and that till's payment methods. While it runs
    ''' mblnLoading is set (a new sale does not ask about the one shown).
    ''' </summary>
    Protected Overridable Sub MntoTPV_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.DesignMode Then Exit Sub
        mblnLoading = True
        mLoading = True
        Try
            InitObjects()
            LoadDesconectadoInfo()
            LoadGridActions()
            LoadTarifas()
            LoadDtTiposIVA()
            ConfigureForm()
            ConfigureButtons()
            LoadInitialData()
            LoadDtFormasPagoTPV()
        Finally
            mblnLoading = False
            mLoading = False
        End Try
    End Sub

    ''' <summary>
    ''' Starts watching the connection with the server (the disconnected till's paths read from its
    ''' configuration file); each change shows in the connection icon and, after a change, offers to
    ''' restart in the other mode.
    ''' </summary>
    Protected Overridable Sub LoadConnection()
        PathsTPV = New ConnectionTPV().ReadTPVConfigFile()
        Connected = Not MyDataTPV.TPVDESCONECTADO
        If mConex Is Nothing Then mConex = New ConnectionChecker
        mConex.BeginCheck()
    End Sub

    ''' <summary>Whether the sale shown is settled: it has payments, or it is invoiced.</summary>
    Protected Overridable Function EstaCobradoFacturado() As Boolean
        If Not MyDataTPV.MFormasPagoTPV Is Nothing AndAlso MyDataTPV.MFormasPagoTPV.Rows.Count > 0 Then Return True
        If Me.CurrentRow Is Nothing Then Return False
        If Me.CurrentRow.Table.Columns.Contains("Estado") AndAlso Nz(Me.CurrentRow("Estado"), 0) = Business.BusinessEnum.enumavcEstadoFactura.avcFacturado Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Takes the payment of the sale shown (frmCobrar, which saves the sale, its payments and its
    ''' vouchers), then reloads it with its payments, prints its ticket (the invoice when it was paid
    ''' and invoiced), opens the drawer and starts the next sale. A sale with no lines, or already
    ''' paid, is not charged again.
    ''' </summary>
    Protected Overridable Sub Action_Cobrar()
        If Me.CurrentRow Is Nothing OrElse GrdTPV.RowCount = 0 Then Exit Sub
        If EstaCobradoFacturado() Then
            ExpertisApp.GenerateMessage("La venta ya está cobrada.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        GrdTPV.UpdateData()
        RefreshQuanityAmounts()
        Dim frm As New frmCobrar
        frm.SelDataTPV = MyDataTPV
        frm.Total = Nz(Me.CurrentRow("ImpTotal"), 0)
        frm.ActualTable = Me.CurrentData
        frm.Lineas = CType(GrdTPV.DataSource, DataTable)
        If frm.ShowDialog() = DialogResult.OK Then
            Dim IDAlbaran As Integer = Me.CurrentRow("IDAlbaran")
            Me.GotoRecord(Engine.DataProviderActions.SameRecord, New NumberFilterItem("IDAlbaran", IDAlbaran), Nothing)
            LoadFormasPagoTPV()
            Action_Imprimir(False, False, False)
            Action_AbriCajon()
            Action_NuevaVenta()
        End If
        PosicionarArticuloIntro()
    End Sub

    ''' <summary>
    ''' Drops the sale shown after the user confirms: a sale not yet saved is discarded, a saved one
    ''' that has no payments is deleted; then a new sale starts. A paid sale cannot be cancelled.
    ''' </summary>
    Protected Overridable Sub Action_Cancelar()
        If Me.CurrentRow Is Nothing Then Exit Sub
        If EstaCobradoFacturado() Then
            ExpertisApp.GenerateMessage("No se puede cancelar una venta cobrada.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If ExpertisApp.GenerateMessage("¿Desea cancelar la venta actual?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        mblnDeleting = True
        Try
            If Me.CurrentRow.RowState = DataRowState.Added Then
                Me.Cancel.InvokeOnClick()
            Else
                Me.Delete.InvokeOnClick()
            End If
            mblnCancelling = True
            Action_NuevaVenta()
        Finally
            mblnCancelling = False
            mblnDeleting = False
        End Try
        PosicionarArticuloIntro()
    End Sub

    ''' <summary>
    ''' Prints the sale shown: its gift ticket (Regalo: the items without prices), its voucher ticket
    ''' (Vale: the vouchers it issued), else its ticket with lines, payments and VAT (or its invoice
    ''' when it was invoiced). Preguntar asks first, as for a sale still without payments. A sale not
    ''' yet saved is saved first.
    ''' </summary>
    Protected Overridable Sub Action_Imprimir(ByVal Regalo As Boolean, ByVal Vale As Boolean, ByVal Preguntar As Boolean)
        If Me.CurrentRow Is Nothing OrElse GrdTPV.RowCount = 0 Then Exit Sub
        If Preguntar AndAlso ExpertisApp.GenerateMessage("La venta no está cobrada. ¿Desea imprimir el ticket?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        If Me.CurrentRow.RowState = DataRowState.Added OrElse Me.CurrentRow.RowState = DataRowState.Modified Then Me.UpdateData()
        Dim IDAlbaran As Integer = Me.CurrentRow("IDAlbaran")
        If Vale Then
            Dim d As New Business.Negocio.FacturaVentaCabecera.DataGeneraTicketTPV
            d.IDAlbaranPasado = IDAlbaran
            d.IDTarjetaFidelizacion = Nz(Me.CurrentRow("IDTarjetaFidelizacion"), String.Empty)
            Dim rv As Business.Negocio.FacturaVentaCabecera.DataResultGenerarTicketTPVVale = ExpertisApp.ExecuteTask(Of Business.Negocio.FacturaVentaCabecera.DataGeneraTicketTPV, Business.Negocio.FacturaVentaCabecera.DataResultGenerarTicketTPVVale)(AddressOf Business.Negocio.FacturaVentaCabecera.GenerarTicketVale, d)
            If rv.DatosVale Is Nothing OrElse rv.DatosVale.Rows.Count = 0 Then
                ExpertisApp.GenerateMessage("La venta no ha generado vales.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            ImprimirTicketTPVVale(rv.TickectTPV, rv.DatosVale)
            Exit Sub
        End If
        Dim r As Business.Negocio.FacturaVentaCabecera.DataResultGenerarTicketTPV = ExpertisApp.ExecuteTask(Of Integer, Business.Negocio.FacturaVentaCabecera.DataResultGenerarTicketTPV)(AddressOf Business.Negocio.FacturaVentaCabecera.GenerarTicketTPV, IDAlbaran)
        If r.TickectTPV.Rows.Count = 0 Then Exit Sub
        If Regalo Then
            ImprimirTicketTPVRegalo(r.TickectTPV, r.FormasCobro, r.TipoIVA)
        Else
            ImprimirTicketTPV(r.TickectTPV, r.FormasCobro, r.TipoIVA, 0, 0, Nz(Me.CurrentRow("IDTarjetaFidelizacion"), String.Empty))
        End If
    End Sub

    ''' <summary>The gift ticket of the sale shown (the print button's drop-down).</summary>
    Protected Overridable Sub Action_TicketRegalo()
        Action_Imprimir(True, False, False)
    End Sub

    ''' <summary>The voucher ticket of the sale shown (the print button's drop-down).</summary>
    Protected Overridable Sub Action_TicketVale()
        Action_Imprimir(False, True, False)
    End Sub

    ''' <summary>
    ''' A manual cash movement of the till's open closing (frmSalidaMovCajaTPV): money paid out or
    ''' taken in by the seller, dated today.
    ''' </summary>
    Protected Overridable Sub Action_MvtoCaja()
        Dim frm As New frmSalidaMovCajaTPV
        frm.Fecha = Today
        frm.IDOperario = MyDataTPV.IDVendedor
        frm.DescOperario = MyDataTPV.DescVendedor
        frm.IDCentroGestion = MyDataTPV.IDCentroGestion
        frm.IDTPV = MyDataTPV.IDMaquina
        frm.IDCierre = MyDataTPV.IDCierre
        frm.ShowDialog()
        PosicionarArticuloIntro()
    End Sub

    ''' <summary>
    ''' The code box: Return or Tab enters the article typed (its quantity as "3*code", a return as
    ''' "-code"); other keys go to the screen's shortcut keys.
    ''' </summary>
    Protected Overridable Sub TxtCodigo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtCodigo.KeyDown
        Select Case e.KeyCode
            Case Keys.Return, Keys.Tab
                If Me.TxtCodigo.Text.Length > 0 Then
                    ArticuloIntro()
                    InicializarArticuloIntro()
                End If
                e.Handled = True
            Case Else
                If Not e.Control Then Me.ProcessDialogKey(e.KeyCode)
        End Select
    End Sub

    ''' <summary>The code box takes the focus: the keypad writes in it.</summary>
    Protected Overridable Sub TxtCodigo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCodigo.GotFocus
        BlnCodigoFoco = True
    End Sub

    ''' <summary>
    ''' The keypad: digits, the decimal comma, "*" (quantity times article) and "-" (a return) are
    ''' written at the end of the code box; C deletes its last character, CE empties it; Aceptar and
    ''' the search button enter the article typed.
    ''' </summary>
    Protected Overridable Sub Teclado_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnNum0.Click, BtnNum1.Click, BtnNum2.Click, BtnNum3.Click, BtnNum4.Click, BtnNum5.Click, BtnNum6.Click, BtnNum7.Click, BtnNum8.Click, BtnNum9.Click, BtnComa.Click, BtnPor.Click, BtnSigno.Click, BtnClear.Click, BtnClearE.Click, BtnAceptar.Click, BtnCodigo.Click
        Select Case CType(sender, System.Windows.Forms.Control).Name
            Case "BtnClear"
                If Me.TxtCodigo.Text.Length > 0 Then Me.TxtCodigo.Text = Strings.Left(Me.TxtCodigo.Text, Me.TxtCodigo.Text.Length - 1)
            Case "BtnClearE"
                Me.TxtCodigo.Text = String.Empty
            Case "BtnAceptar", "BtnCodigo"
                If Me.TxtCodigo.Text.Length > 0 Then
                    ArticuloIntro()
                    InicializarArticuloIntro()
                End If
            Case Else
                Me.TxtCodigo.Text &= CType(sender, System.Windows.Forms.Control).Text
        End Select
        PosicionarArticuloIntro()
    End Sub

    ''' <summary>The side buttons: an order brought to the ticket, a return, the stock in the warehouses, the customer.</summary>
    Protected Overridable Sub BotonesLaterales_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPedidos.Click, BtnDevoluciones.Click, BtnAlmacenes.Click, BtnCliente.Click
        Select Case CType(sender, System.Windows.Forms.Control).Name
            Case "BtnPedidos" : Action_Pedidos()
            Case "BtnDevoluciones" : Action_Devoluciones()
            Case "BtnAlmacenes" : Action_Almacenes()
            Case "BtnCliente" : Action_Clientes()
        End Select
        PosicionarArticuloIntro()
    End Sub

End Class
