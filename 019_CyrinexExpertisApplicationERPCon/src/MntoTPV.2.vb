' Drives the point-of-sale main form: it sizes and wires the main action buttons, sends each click
' to an action routine chosen by the button's name (or by the command key for items of the print
' drop-down), and prepares a new ticket. The shared MyDataTPV session object holds the header
' template row, the counters, the currency decimals and the payment tables that Action_NuevaVenta
' fills or resets, and the IDRecurso setter writes into that same template row. ConfigureButtons
' must run before clicks can reach MainButton_Click, and each handled click ends with
' PosicionarArticuloIntro. Option Compare Text makes every name comparison here case-insensitive.
Option Compare Text

Imports System.ComponentModel
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.TPV
Imports Cyrinex.Expertis.Engine.DB
Imports Cyrinex.Expertis.Engine.UI

Partial Public Class MntoTPV
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Public WithEvents PnlInfoCab As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents TxtCodigo As System.Windows.Forms.TextBox
    Public WithEvents BtnUpCateg As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnDownCateg As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnBack As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnUpArt As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents BtnDownArt As Cyrinex.Expertis.Engine.UI.Button
    Public WithEvents ULblVendedor As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents ULblTicket As Cyrinex.Expertis.Engine.UI.UnderLineLabel
    Public WithEvents TxtInputData As System.Windows.Forms.TextBox
    Public WithEvents PnlOtherInfo As Cyrinex.Expertis.Engine.UI.Panel
    Public WithEvents lblImpRE As Cyrinex.Expertis.Engine.UI.Label

#Region " Declaraciones "

    Private WithEvents mConex As ConnectionChecker

#End Region

#Region "Properties"

    ''' <summary>
    ''' Writes straight into the first row of the header template, so HeaderNewRow must already hold
    ''' a row or the assignment fails.
    ''' </summary>
    Public WriteOnly Property IDRecurso() As String
        Set(ByVal Value As String)
            MyDataTPV.HeaderNewRow.Rows(0).Item("IDRecurso") = Value
        End Set
    End Property
#End Region

#Region " Inicialización de Controles "

    Protected Overridable Sub ConfigureButtons()

        ' Skipped in the designer, where the session data used below is not available.
        If DesignMode Then Exit Sub

        For Each button As Cyrinex.Expertis.Engine.UI.Button In MyDataTPV.MainButtons
            ' Splits the panel height evenly among the buttons, and CInt rounds the result: a
            ' 500-pixel panel with 7 buttons gives 71.43, so each button is 71 pixels high.
            button.Height = CInt(FlowMainButtons.Height / MyDataTPV.TotalMainButtons)
            button.Width = FlowMainButtons.Width - 6

            If button.Name <> cnBOTON_NAME_IMPRIMIR Then
                ' Removing the handler before adding it keeps each button at one subscription,
                ' even if ConfigureButtons runs more than once.
                RemoveHandler button.Click, AddressOf MainButton_Click
                AddHandler button.Click, AddressOf MainButton_Click
            Else
                RemoveHandler button.Click, AddressOf MainButton_Click
                AddHandler button.Click, AddressOf MainButton_Click

                ' The print button also routes every command in its drop-down menu to the same
                ' handler, where they arrive with an empty name.
                For Each subButton As Janus.Windows.UI.CommandBars.UICommand In button.DropDownContextMenu.Commands
                    RemoveHandler subButton.Click, AddressOf MainButton_Click
                    AddHandler subButton.Click, AddressOf MainButton_Click
                Next
            End If

            FlowMainButtons.Controls.Add(button)
        Next
    End Sub

#End Region

#Region " Funciones "

    Protected Overridable Sub MainButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Late-bound access to the sender's name, which works for buttons and drop-down commands
        ' alike. Select Case takes the first matching case.
        Select Case sender.name
            Case cnBOTON_NAME_NUEVA_VENTA
                Action_NuevaVenta()
            Case cnBOTON_NAME_BUSCAR
                Action_Buscar()
            Case cnBOTON_NAME_COBRAR
                Action_Cobrar()
            Case cnBOTON_NAME_CANCELAR
                Action_Cancelar()
            Case cnBOTON_NAME_IMPRIMIR
                ' Visualizar el cuadro de dialogo de impresión sólo si se trata de un pedido que está en claro.
                Action_Imprimir(False, False, If(Not MyDataTPV.MFormasPagoTPV Is Nothing AndAlso MyDataTPV.MFormasPagoTPV.Rows.Count <> 0, False, True))
            Case cnBOTON_NAME_APARCAR
                Action_Aparcar()
            Case cnBOTON_NAME_ASIG_PUNTOS
                Action_AsigPuntos()
            Case cnBOTON_NAME_VENDEDOR
                Action_CambioVendedor()
            Case cnBOTON_NAME_APERTURA_CAJA
                Action_AbriCajon()
            Case cnBOTON_NAME_SALIR
                Action_Salir()
            ' Drop-down commands reach this case with an empty name, so they are told apart by
            ' their Key instead.
            Case ""
                Select Case CType(sender, Janus.Windows.UI.CommandBars.UICommand).Key
                    Case cnBOTON_NAME_TK_REGALO
                        Action_TicketRegalo()
                    Case cnBOTON_NAME_TK_VALE
                        Action_TicketVale()
                End Select
            Case cnBOTON_NAME_MOVTO_CAJA
                Action_MvtoCaja()
        End Select

        ' Runs after every click, even when the name matched no case.
        PosicionarArticuloIntro()
    End Sub

    Protected Overridable Sub Action_NuevaVenta()
        'Que el grid muestre todas las lineas de albaran a nivel de servidor
        If Not GrdTPV.DataSource Is Nothing Then
            ' Clearing the filter makes the grid show every line again before the ticket is
            ' replaced.
            CType(GrdTPV.DataSource, System.Data.DataTable).DefaultView.RowFilter = Nothing
        End If

        ' A seller change or a load in progress forces the ticket to count as finished; otherwise
        ' the server decides whether it has been paid or invoiced.
        Dim blnFacturado As Boolean = If(mblnCambioVendedor, True, If(mblnLoading, True, EstaCobradoFacturado()))

        'Los demás datos se refrescan desde este método

        If Not (Not blnFacturado AndAlso Not CBool(Cyrinex.Expertis.Engine.Global.Nz(CurrentRow("Aparcado"), False)) AndAlso Not mblnDeleting) Then

            lblImpRE.Text = Format(0, "#0.00")
            'Comprobamos si ha pasado por el método accept sino salimos
            If Not IsNothing(Params) Then Exit Sub
            ' Only a record that is new, unmodified or still initialising may be replaced by a new
            ' ticket.
            If RecordsState = RecordsState.New_ OrElse RecordsState = RecordsState.UnModified OrElse RecordsState = RecordsState.Initialize Then

                'Creamos un nuevo ticket
                If MyDataTPV.HeaderNewRow.Rows.Count = 0 Then

                    'Ejecutamos para obtener de BBDD un nuevo registro de cabecera 
                    NewRow.InvokeOnClick()
                    ' First sale of the session: the server builds the new header and returns the
                    ' document counters.
                    Dim newVenta As New Cyrinex.Expertis.Business.TPV.DataNuevaVenta(Me.CurrentData.Copy, MyDataTPV.IDCentroGestion, MyDataTPV.IDMaquina, MyDataTPV.IDVendedor)
                    newVenta = ExpertisApp.ExecuteTask(Of DataNuevaVenta, DataNuevaVenta)(AddressOf ControlTPV.NuevaVenta, newVenta)

                    'Asignamos los valores a la primera fila del Datatable que contiene el ticket completo
                    MyDataTPV.HeaderNewRow = Me.CurrentData.Copy
                    For Each c As DataColumn In Me.CurrentData.Columns
                        ' HeaderNewRow was copied from CurrentData, so the two share a schema and
                        ' can be filled column by column from the server result.
                        MyDataTPV.HeaderNewRow.Rows(0).Item(c.ColumnName) = newVenta.CurrentData.Rows(0).Item(c.ColumnName)
                    Next

                    MyDataTPV.HeaderNewRow.Rows(0).Item("IDTPV") = MyDataTPV.IDMaquina
                    MyDataTPV.HeaderNewRow.Rows(0).Item("IDCentroGestion") = MyDataTPV.IDCentroGestion
                    MyDataTPV.HeaderNewRow.Rows(0).Item("IDVendedor") = MyDataTPV.IDVendedor
                    MyDataTPV.HeaderNewRow.Rows(0).Item("DescVendedor") = MyDataTPV.DescVendedor
                    MyDataTPV.HeaderNewRow.Rows(0).Item("Aparcado") = False
                    MyDataTPV.HeaderNewRow.Rows(0).Item("IDCierre") = MyDataTPV.IDCierre

                    'Preparamos el datatable con la nueva cabecera
                    MyDataTPV.HeaderNewRow.Rows(0).AcceptChanges()
                    ' SetAdded only works on an unchanged row, which is why AcceptChanges comes
                    ' first. The Added state makes the header save as an insert.
                    MyDataTPV.HeaderNewRow.Rows(0).SetAdded()

                    Me.CurrentData.Rows.Clear()
                    Me.CurrentData.AcceptChanges()
                    ' ImportRow keeps the Added state, so CurrentData ends up holding only the new
                    ' header, ready for insertion.
                    Me.CurrentData.ImportRow(MyDataTPV.HeaderNewRow.Rows(0))

                    MyDataTPV.IDContadorAlbaranVentaTPV = newVenta.IDContadorAlbaranVentaTPV
                    MyDataTPV.IDContadorFacturaVentaTPV = newVenta.IDContadorFacturaVentaTPV
                    ' Keeps the server's original invoice counter so that later tickets can
                    ' restore it after a sale has changed the working counter.
                    MyDataTPV.IDContadorFacturaVentaOriginTPV = newVenta.IDContadorFacturaVentaTPV
                    MyDataTPV.IDContadorProvisional = newVenta.IDContadorProvisional
                    MyDataTPV.IDAlbaran = CInt(Me.CurrentRow("IDAlbaran"))
                    MyDataTPV.NAlbaran = CStr(Me.CurrentRow("NAlbaran"))
                    MyDataTPV.FechaAlbaran = CDate(Me.CurrentRow("FechaAlbaran"))
                    MyDataTPV.Estado = CType(Me.CurrentRow("Estado"), enumavcEstadoFactura)
                    MyDataTPV.IDCliente = CStr(Me.CurrentRow("IDCliente"))
                    MyDataTPV.IDMoneda = CStr(Me.CurrentRow("IDMoneda"))

                    Dim datMoneda = New Moneda.DatosObtenerMoneda
                    datMoneda.IDMoneda = MyDataTPV.IDMoneda
                    datMoneda.Fecha = Today.Date
                    Dim mon As Cyrinex.Expertis.Business.General.MonedaInfo = Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of Moneda.DatosObtenerMoneda, Business.General.MonedaInfo)(AddressOf Moneda.ObtenerMoneda, datMoneda)
                    MyDataTPV.NDecimalesImporteOrigen = mon.NDecimalesImporte
                    ' Both the working and the original decimal count are set, so later tickets
                    ' can reset the working value back to the currency's own.
                    MyDataTPV.NDecimalesImporte = mon.NDecimalesImporte
                    mIDClienteTPV = CStr(Me.CurrentRow("IDCliente"))
                    MyDataTPV.IDTarifa = CStr(Me.CurrentRow("IDTarifa"))

                Else ' no muestro nuevo nº de albaran pues todavia no se cuando confirmare el nuevo ticket de venta

                    ' Later sales reuse the header template instead of calling the server for a
                    ' whole new header; only the counter and a new autonumeric ID are fetched.
                    GetContadorTPV()

                    'Obtenemos un identificador para el albaran
                    MyDataTPV.HeaderNewRow.Rows(0).Item("IDAlbaran") = ExpertisApp.ExecuteTask(Of Object, Integer)(AddressOf Business.TPV.General.GetAutonumericTPV, Nothing)

                    'Ejecutamos para obtener de BBDD un nuevo registro de cabecera 
                    MyDataTPV.HeaderNewRow.Rows(0).Item("IDTPV") = MyDataTPV.IDMaquina
                    MyDataTPV.HeaderNewRow.Rows(0).Item("IDCentroGestion") = MyDataTPV.IDCentroGestion
                    ' The resource from the previous ticket is cleared so it does not carry over.
                    MyDataTPV.HeaderNewRow.Rows(0).Item("IDRecurso") = DBNull.Value
                    MyDataTPV.HeaderNewRow.Rows(0).Item("IDVendedor") = MyDataTPV.IDVendedor
                    MyDataTPV.HeaderNewRow.Rows(0).Item("Aparcado") = False
                    MyDataTPV.HeaderNewRow.Rows(0).Item("IDTarifa") = MyDataTPV.IDTarifa
                    MyDataTPV.HeaderNewRow.Rows(0).Item("IDCierre") = MyDataTPV.IDCierre
                    LblCliente.Text = CStr(MyDataTPV.HeaderNewRow.Rows(0).Item("RazonSocial"))

                    TxtInputData.Text = String.Empty

                    'Preparamos el datatable con la nueva cabecera
                    MyDataTPV.HeaderNewRow.Rows(0).AcceptChanges()
                    ' Same Unchanged-then-Added sequence as the first-sale branch, so the reused
                    ' header is inserted and not updated.
                    MyDataTPV.HeaderNewRow.Rows(0).SetAdded()

                    Me.CurrentData.Rows.Clear()
                    Me.CurrentData.AcceptChanges()
                    Me.CurrentData.ImportRow(MyDataTPV.HeaderNewRow.Rows(0))

                    'Cargamos datos vacíos en el gird
                    CType(GrdTPV.DataSource, System.Data.DataTable).Rows.Clear()
                    ' Empties the lines grid and commits the removal, so the cleared lines are not
                    ' treated as pending deletions.
                    CType(GrdTPV.DataSource, System.Data.DataTable).AcceptChanges()

                    'Establecemos el IDAlbaran de cabecera como valor por defecto en el Grid de Lineas
                    GrdTPV.Columns("IDAlbaran").DefaultValue = MyDataTPV.HeaderNewRow.Rows(0).Item("IDAlbaran")

                    'Actualizo los datos necesarios del albarán en la variable de sesión
                    MyDataTPV.IDAlbaran = CInt(MyDataTPV.HeaderNewRow.Rows(0).Item("IDAlbaran"))
                    MyDataTPV.NAlbaran = CStr(MyDataTPV.HeaderNewRow.Rows(0).Item("NAlbaran"))
                    MyDataTPV.Estado = CType(MyDataTPV.HeaderNewRow.Rows(0).Item("Estado"), enumavcEstadoFactura)
                    MyDataTPV.IDCliente = CStr(MyDataTPV.HeaderNewRow.Rows(0).Item("IDCliente"))

                    'Limpiamos objetos
                    MyDataTPV.MFormasPagoTPV.Rows.Clear()
                    ' Resets payments, components, totals and loyalty card, and restores the
                    ' invoice counter and decimals saved on the first sale, so nothing from the
                    ' previous ticket leaks into the new one.
                    MyDataTPV.MLineasPedidoComp.Rows.Clear()
                    MyDataTPV.PagoTotal = 0
                    MyDataTPV.PagoEntregado = 0
                    MyDataTPV.PagoCambio = 0
                    MyDataTPV.IDContadorFacturaVentaTPV = MyDataTPV.IDContadorFacturaVentaOriginTPV
                    MyDataTPV.MFormasPagoDevolTPV = Nothing
                    MyDataTPV.IDTarjetaFidelizacion = String.Empty
                    MyDataTPV.NDecimalesImporte = MyDataTPV.NDecimalesImporteOrigen

                    ULblVendedor.Text = MyDataTPV.DescVendedor
                    ULblCaja.Text = MyDataTPV.IDMaquina

                    'Para que obtenga el nuevo número de albaran desde BBDD
                    Me.RecordsState = RecordsState.NewModified

                    'Reasigno la tarifa
                    cboTarifa.Value = MyDataTPV.IDTarifa

                End If

                ' Concatenating with an empty string turns a DBNull resource into an empty label.
                ulblRecurso.Text = CStr(MyDataTPV.HeaderNewRow.Rows(0).Item("IDRecurso") & String.Empty)

                ShowNAlbaranContador()
                InicializarArticuloIntro()
                RefreshQuanityAmounts()
                CheckAparcarButton()
            End If

            cboTarifa.Enabled = True
            MyDataTPV.DevolucionCompleta = False
            ' Runs whether or not a new header was built, so the full-return flag is always
            ' cleared when this branch is taken.
            CheckDevolucionCompleta()

            PosicionarArticuloIntro()
        End If

    End Sub

    Protected Overridable Sub Action_Buscar()
        ' Acts as a toggle: it opens the advanced search when the panel is closed and closes the
        ' panel otherwise.
        If AdditionalPanel.Closed Then
            OpenAdvancedSearch()
        Else
            AdditionalPanel.Closed = True
        End If
    End Sub
    ''' <summary>
    ''' Returns True, after warning the user, only when the parameter forbids zero-value sales and
    ''' the main amount label reads 0 (an empty label counts as 0); in every other case it returns
    ''' False by default, so the sale may go ahead.
    ''' </summary>
    Protected Overridable Function VentaImporte0() As Boolean
        If Not (New Business.General.Parametro).TPVPermitirVentasImporte0() AndAlso CDbl(Cyrinex.Expertis.Engine.Global.Nz(Me.LblMainQuantity.Text, 0)) = 0 Then
            ExpertisApp.GenerateMessage("No es posible realizar una venta por importe 0.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return True
        End If
    End Function
#End Region

End Class
