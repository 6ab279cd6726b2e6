' Drives a point-of-sale sales screen: it opens a new sale, takes payment, and prints tickets for
' the current sale. btnNuevaVenta_Click must run first, because it fills MDrNew, MStrContTPV and
' MStTPVInfo.DrCabecera, which the later sales and payment handlers rely on. The cash, card and
' all-methods handlers save pending edits with UpdateData and then open frmMultFormasPago with the
' grid total. The customer handler instead writes the customer's own payment method straight to
' the sale. Option Compare Text makes the string comparisons in this file case-insensitive,
' including the column-name checks used when a new sale is built.
Option Compare Text
Imports Cyrinex.Expertis.Application.ERP.ControlCaja
Imports System.Text
Imports Cyrinex.Lornezo.Business.BusinessEnum
Imports Cyrinex.Lornezo.Business.Financiero
Imports Cyrinex.Lornezo.Business.Negocio
Imports Cyrinex.Lornezo.Business.Negocio.FacturaVentaCabecera
Imports Cyrinex.Lornezo.Business.General
Imports Cyrinex.Lornezo.Business
Imports Cyrinex.Lornezo.Business.TPV
Imports Cyrinex.Lornezo.Engine
Imports Cyrinex.Lornezo.Engine.BE
Imports Cyrinex.Lornezo.Engine.UI
Imports Ctrl = Cyrinex.Lornezo.Application.ERP.ControlCajaTickets
Imports General = Cyrinex.Lornezo.Application.ERP.CommonClasses.CommonMembers
Imports TPV = Cyrinex.Lornezo.Business.TPV.General
Imports System.ComponentModel
Imports Cyrinex.Lornezo.Engine.BE.DAConfig

Namespace Global.Cyrinex.Lornezo.Application.ERP.ControlCaja
    Partial Public Class ControlVentas
        Inherits Cyrinex.Lornezo.Engine.UI.SimpleMnto

#Region " Windows Form Designer generated code "

        ''' <summary>
        ''' Its Text is passed to each payment dialog as the seller description.
        ''' </summary>
        Friend WithEvents advIdVendedor As Cyrinex.Lornezo.Engine.UI.AdvSearch
        Friend WithEvents lblTicketImpreso As Cyrinex.Lornezo.Engine.UI.Label
        Friend WithEvents ULblEstado As Cyrinex.Lornezo.Engine.UI.UnderLineLabel
        Friend WithEvents CmdTicketVale As Janus.Windows.UI.CommandBars.UICommand
        ''' <summary>
        ''' Sale line grid; its DataSource is a DataTable that is emptied for each new sale, and its
        ''' RecordCount must be above zero before any payment handler does anything.
        ''' </summary>
        Protected Friend WithEvents GrdTPV As Cyrinex.Lornezo.Engine.UI.Grid
        ''' <summary>
        ''' Holds the sale total; every handler reads it with CDbl, so text that is not numeric
        ''' raises an InvalidCastException instead of giving zero.
        ''' </summary>
        Friend WithEvents NtbImpTotalA As Cyrinex.Lornezo.Engine.UI.TextBox
        ''' <summary>
        ''' Filled only by the card flow with the amount charged, rounded to two decimals.
        ''' </summary>
        Friend WithEvents TxtCobrado As Cyrinex.Lornezo.Engine.UI.TextBox
        ''' <summary>
        ''' Filled only by the card flow with the total minus the charged amount.
        ''' </summary>
        Friend WithEvents TxtDevolver As Cyrinex.Lornezo.Engine.UI.TextBox
        Private WithEvents mConex As ConnectionChecker
#End Region
        Dim Ticket As StringBuilder
        ''' <summary>
        ''' Template row for new sales: Nothing until the first new sale, then the form's current
        ''' row, which later sales reuse with a fresh IDAlbaran.
        ''' </summary>
        Dim MDrNew As DataRow
        ''' <summary>
        ''' Counter ID returned by the server on the first new sale and passed to GetContadorTPV on
        ''' every new sale.
        ''' </summary>
        Dim MStrContTPV As String
        ''' <summary>
        ''' Terminal context (centre, till, seller, header row, ticket and cash-drawer options) that
        ''' the sale and payment handlers read and update.
        ''' </summary>
        Dim MStTPVInfo As ClsTPVInfo
        ''' <summary>
        ''' True only after btnPagoPorCliente_Click saves the customer's payment method; a new sale
        ''' and every other payment handler set it back to False.
        ''' </summary>
        Dim mFormaPagoSegunCliente As Boolean
        Protected WithEvents MyAdvArt As AdvancedSearch
        Protected ReadOnly Property TPVInfo() As ClsTPVInfo
            Get
                Return MStTPVInfo
            End Get
        End Property
        ''' <summary>
        ''' Lets derived forms check whether the last payment came from the customer's own payment
        ''' method.
        ''' </summary>
        Protected ReadOnly Property FormaPagoSegunCliente() As Boolean
            Get
                Return mFormaPagoSegunCliente
            End Get
        End Property
        ''' <summary>
        ''' The first call builds the template row from server defaults and the customer rules. Each
        ''' later call copies that template under a new ID. Both paths then fetch the counter, point
        ''' DrCabecera at the current row and put the cursor on the article column.
        ''' </summary>
        Private Sub btnNuevaVenta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNuevaVenta.Click

            Dim MBuscaTarifas As AlbaranVentaCabecera
            Dim MByTarifa As Cyrinex.Lornezo.Business.BusinessEnum.enumBoolean
            Dim oDt As DataTable
            Dim oRw As DataRow
            Dim dtNew As DataTable
            Dim Data As TPV.StDataNewTPV
            Dim ReturnData As TPV.StDataReturnNewTPV

            ' A new sale starts with no customer-based payment recorded.
            mFormaPagoSegunCliente = False
            If MDrNew Is Nothing Then

                NewRow.InvokeOnClick()

                ' The centre is set before the row is copied, so the server task receives it.
                Me.CurrentData.Rows(0).Item("IDCentroGestion") = MStTPVInfo.CentroGestion

                ' Clone copies only the schema, so the row is copied through ItemArray into a
                ' one-row table that is separate from the form's data.
                oDt = Me.CurrentData.Clone
                oRw = oDt.NewRow
                oRw.ItemArray = Me.CurrentData.Rows(0).ItemArray
                oDt.Rows.Add(oRw)

                Data = New TPV.StDataNewTPV(oDt, MStTPVInfo.CentroGestion, MStTPVInfo.Caja, MStTPVInfo.Vendedor)

                ReturnData = LornezoApp.ExecuteTask(Of TPV.StDataNewTPV, TPV.StDataReturnNewTPV) _
                                                     (AddressOf TPV.NuevoRegistroTPV, Data)

                MStrContTPV = ReturnData.IDContadorTPV
                MStTPVInfo.DescCentroGestion = ReturnData.DescCentroGestion

                ' NewRow gives a detached row with the returned schema, and the loop copies the
                ' first returned row into it column by column; an empty DtNew would fail at
                ' Rows(0).
                MDrNew = ReturnData.DtNew.NewRow

                For Each Columna As DataColumn In ReturnData.DtNew.Columns

                    MDrNew(Columna.ColumnName) = ReturnData.DtNew.Rows(0).Item(Columna.ColumnName)

                Next

                Dim AbBusinessData As New BusinessData(MDrNew)
                Dim BsAlbVtaCab As New AlbaranVentaCabecera

                ' Runs the IDCliente business rule on the copied defaults so the
                ' customer-dependent fields are filled before they go to the screen.
                AbBusinessData = BsAlbVtaCab.ApplyBusinessRule("IDCliente", MDrNew("IDCliente"), AbBusinessData)

                For Each Columna As DataColumn In CurrentRow.Table.Columns

                    ' Skips the ID, number, counter and ticket columns so the values NewRow
                    ' already put in the current row are kept.
                    If Columna.ColumnName <> "IDAlbaran" AndAlso _
                        Columna.ColumnName <> "NAlbaran" AndAlso _
                        Columna.ColumnName <> "IDContador" AndAlso _
                        Columna.ColumnName <> "Ticket" Then

                        Me.CurrentRow.Item(Columna.ColumnName) = AbBusinessData(Columna.ColumnName)

                    End If

                Next

                ' Asks whether the header tariff is a retail-price tariff. Si selects a simplified
                ' invoice with ticket printing on, and No selects a quick ticket with ticket
                ' printing off. NoAplicable leaves the document type and ticket option as they
                ' were.
                MByTarifa = LornezoApp.ExecuteTask(Of String, enumBoolean)(AddressOf TPV.GetIsTarifaPVPControlCaja, _
                                                                                CStr(MStTPVInfo.DrCabecera("IDTarifa")))

                If MByTarifa <> enumBoolean.NoAplicable Then

                    Select Case MByTarifa

                        Case enumBoolean.Si

                            MStTPVInfo.DrCabecera("TipoDocumento") = enumTipoDocumento.FacturaSimplificada
                            MStTPVInfo.OptionTicket = True
                            MStTPVInfo.DrCabecera("Ticket") = True

                        Case enumBoolean.No

                            MStTPVInfo.DrCabecera("TipoDocumento") = enumTipoDocumento.TicketRapido
                            MStTPVInfo.OptionTicket = False
                            MStTPVInfo.DrCabecera("Ticket") = False

                    End Select

                End If

                ' Turns the document type and the row's Estado into display text through their
                ' enum descriptions.
                MStTPVInfo.DescTipoDocumento = General.RecuperarDescripcionEnumerado("enumTipoDocumento", MStTPVInfo.DrCabecera("TipoDocumento"))
                ULblEstado.Text = General.RecuperarDescripcionEnumerado("enumavcEstadoFactura", CurrentRow("Estado"))

                ' From here on, the template is the current row object itself, so later edits to
                ' this sale carry into the next one.
                MDrNew = CurrentRow

            Else

                ' Later sales: each gets a new autonumeric ID and starts not parked.
                MDrNew("IDAlbaran") = LornezoApp.ExecuteTask(Of Object, Integer)(AddressOf TPV.GetAutonumericTPV, Nothing)
                MDrNew("Aparcado") = False
                ' AcceptChanges makes the row Unchanged, which SetAdded requires; the row then
                ' enters the table as Added through ImportRow, which keeps the row state, so the
                ' save inserts it.
                MDrNew.AcceptChanges()
                MDrNew.SetAdded()

                ' Empties the header table and commits, so the imported row is its only row.
                CurrentData.Rows.Clear()
                CurrentData.AcceptChanges()
                CurrentData.ImportRow(MDrNew)

                ' Empties the line table and makes the new sale's ID the default for new lines, so
                ' entered articles attach to this sale; it also turns adding, editing and deleting
                ' back on.
                DirectCast(GrdTPV.DataSource, DataTable).Rows.Clear()
                DirectCast(GrdTPV.DataSource, DataTable).AcceptChanges()
                GrdTPV.Columns("IDAlbaran").DefaultValue = MDrNew("IDAlbaran")
                GrdTPV.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
                GrdTPV.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
                GrdTPV.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.True
                NavegarFormulario()

                ' Creating state makes the next UpdateData insert the header.
                RecordsState = Cyrinex.Lornezo.Engine.UI.RecordsState.Creating

            End If

            GetContadorTPV(MStrContTPV)
            ' Keeps the terminal header in step with the row on screen for both paths.
            MStTPVInfo.DrCabecera = CurrentRow
            GrdTPV.Focus()
            GrdTPV.CurrentColumn = GrdTPV.Columns("IDArticulo")
            ' Sets the grid's current row to -1 after choosing the IDArticulo column, so entry
            ' starts on the article field.
            GrdTPV.Row = -1

            LoadFormatGridTPV()


        End Sub
        ''' <summary>
        ''' Cash payment works only when the sale has lines. Pending edits are saved unless the
        ''' record is Detached, then the payment dialog opens preset to cash. After OK it shows the
        ''' totals, runs the ticket step, checks for parked sales and, if the option is on, opens
        ''' the drawer. The dialog is disposed whatever the result.
        ''' </summary>
        Private Sub btnPagoEfectivo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPagoEfectivo.Click

            mFormaPagoSegunCliente = False

            If GrdTPV.RecordCount > 0 Then

                Dim Mfrm As frmMultFormasPago

                If Not RecordsState = Cyrinex.Lornezo.Engine.UI.RecordsState.Detached Then
                    Me.UpdateData(True)
                End If

                Mfrm = New frmMultFormasPago
                Mfrm.Albaran = CurrentRow("IDAlbaran")
                ' The dialog receives the grid total, and after OK its Total holds the amount
                ' tendered, which is passed on to the display and the ticket step.
                Mfrm.Total() = CDbl(NtbImpTotalA.Text)
                Mfrm.CentroGestion = MStTPVInfo.CentroGestion
                Mfrm.IDVendedor = CStr(CurrentRow("IDVendedor"))
                Mfrm.DescVendedor = advIdVendedor.Text
                Mfrm.TipoFormaPago = Cyrinex.Lornezo.Business.BusinessEnum.EnumTipoFormasPagoTPV.Efectivo

                If Mfrm.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    'Function ejecuta la instrucción base de datos para la actualización de los registros de la grid

                    Requery.InvokeOnClick()

                    'Function para mostrar total de la venta y las cuotas
                    MostrarPrecioTotTPV(CDbl(NtbImpTotalA.Text), Mfrm.Total)

                    'Function se recalcula el total de la grid y se comprueban los vales para su ejecución
                    ProcesoCobroEfectivo(Mfrm.Total)

                    'Function para comprobar si existe albaranes aparcados para su uso
                    ComprobarAlbaranAparcado()

                    ' The cash drawer opens only when the terminal option for it is on.
                    If MStTPVInfo.OptionCajaActiva Then

                        AbrirCajaPin5()

                    End If

                End If
                Mfrm.Dispose()
            End If
        End Sub
        ''' <summary>
        ''' Only simplified invoices with lines offer to print. The ticket data is built on the
        ''' server from the sale ID and the loyalty card, printed, and followed by a return voucher
        ''' if ComprobarVales asks for one. Other document types only requery, and so does every
        ''' path at the end.
        ''' </summary>
        Private Sub ProcesoCobroEfectivo(ByVal DblTotal As Double)

            mFormaPagoSegunCliente = False

            Dim intDecimalesImporte As Integer = LornezoApp.ExecuteTask(Of DateTime, MonedaInfo)(AddressOf Moneda.MonedaA, DateTime.MinValue).NDecimalesImporte

            If CurrentRow("TipoDocumento") = enumTipoDocumento.FacturaSimplificada Then

                'se permite sacar la impresión independientemente de lo que quede en caja, 

                If GrdTPV.RowCount > 0 Then

                    If General.Msg("¿Imprimir Ticket?") = Windows.Forms.DialogResult.Yes Then

                        Dim ReturnData As New DataResultGenerarTicketTPV
                        Dim GeneraTicket As New DataGeneraTicketTPV

                        GeneraTicket.IDAlbaranPasado = CurrentRow("IDAlbaran")
                        ' Nz is given String.Empty as the fallback for an empty loyalty card.
                        GeneraTicket.IDTarjetaFidelizacion = Nz(CurrentRow("IDTarjetaFidelizacion"), String.Empty)

                        ReturnData = LornezoApp.ExecuteTask(Of DataGeneraTicketTPV, DataResultGenerarTicketTPV) _
                                                           (AddressOf FacturaVentaCabecera.GenerarTicketTPV, GeneraTicket)

                        ImprimirTicketTPV(ReturnData.TickectTPV, ReturnData.FormasCobro, _
                                          ReturnData.TipoIVA, ReturnData.PuntosVenta, _
                                          ReturnData.PuntosTotales, GeneraTicket.IDTarjetaFidelizacion)

                        lblTicketImpreso.Visible = True

                        ' Comprobamos si hay que generar un vale de devolución
                        If ComprobarVales() Then
                            TicketVale()
                        End If

                    End If

                Else

                    General.MsgWar("No hay ticket para imprimir. Introduzca artículos, por favor.")

                End If

            End If

            Requery.InvokeOnClick()

        End Sub
        ''' <summary>
        ''' Card payment follows the cash flow but works out the charged and change amounts itself.
        ''' A negative total (a refund) is charged as its absolute value; otherwise the dialog total
        ''' is used. Example: total 25.40 and dialog 30 give charged 30 and change -4.60; total
        ''' -12.50 gives charged 12.50 and change -25.
        ''' </summary>
        Private Sub btnPagoTarjeta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPagoTarjeta.Click

            Dim DblTotal As Double
            Dim MFrm As frmMultFormasPago
            Dim oDtImporte As DataTable
            Dim GeneraTicket As DataGeneraTicketTPV
            Dim ReturnData As DataResultGenerarTicketTPV

            mFormaPagoSegunCliente = False

            If GrdTPV.RecordCount > 0 Then

                If Not RecordsState = Cyrinex.Lornezo.Engine.UI.RecordsState.Detached Then
                    Me.UpdateData(True)
                End If

                MFrm = New frmMultFormasPago
                MFrm.Albaran = CurrentRow("IDAlbaran")
                MFrm.Total() = CDbl(NtbImpTotalA.Text)
                MFrm.CentroGestion = MStTPVInfo.CentroGestion
                MFrm.IDVendedor = CStr(CurrentRow("IDVendedor"))
                MFrm.DescVendedor = advIdVendedor.Text
                MFrm.TipoFormaPago = Cyrinex.Lornezo.Business.BusinessEnum.EnumTipoFormasPagoTPV.Tarjeta

                If MFrm.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    If CDbl(NtbImpTotalA.Text) < 0 Then
                        TxtCobrado.Text = Math.Round((CDbl(NtbImpTotalA.Text) * -1), 2)
                    Else
                        TxtCobrado.Text = Math.Round(MFrm.Total, 2)
                    End If
                    TxtDevolver.Text = Math.Round((CDbl(NtbImpTotalA.Text) - CDbl(TxtCobrado.Text)), 2)

                    ' Saves again after the dialog, but only if the record is still being created
                    ' or has changes.
                    If RecordsState = Cyrinex.Lornezo.Engine.UI.RecordsState.Modified Or _
                    RecordsState = Cyrinex.Lornezo.Engine.UI.RecordsState.Creating Then
                        Me.UpdateData(True)
                    End If

                    If CurrentRow("TipoDocumento") = enumTipoDocumento.FacturaSimplificada Then

                        If GrdTPV.RowCount > 0 Then

                            ' The display gets the charged amount and zero here, while the cash
                            ' flow passes the total and the tendered amount.
                            MostrarPrecioTotTPV(CDbl(TxtCobrado.Text), 0)

                            If General.Msg("¿Imprimir Ticket?") = Windows.Forms.DialogResult.Yes Then

                                ReturnData = New DataResultGenerarTicketTPV
                                GeneraTicket = New DataGeneraTicketTPV

                                GeneraTicket.IDAlbaranPasado = CurrentRow("IDAlbaran")
                                GeneraTicket.IDTarjetaFidelizacion = Nz(CurrentRow("IDTarjetaFidelizacion"), String.Empty)

                                ReturnData = LornezoApp.ExecuteTask(Of DataGeneraTicketTPV, DataResultGenerarTicketTPV) _
                                                                   (AddressOf FacturaVentaCabecera.GenerarTicketTPV, GeneraTicket)

                                ImprimirTicketTPV(ReturnData.TickectTPV, ReturnData.FormasCobro, _
                                                  ReturnData.TipoIVA, ReturnData.PuntosVenta, _
                                                  ReturnData.PuntosTotales, GeneraTicket.IDTarjetaFidelizacion)

                                ' This path requeries before checking vouchers and again after the
                                ' parked-sale check.
                                Requery.InvokeOnClick()

                                '# Comprobamos si hay que generar un vale de devolución
                                If ComprobarVales() Then
                                    TicketVale()
                                End If

                                lblTicketImpreso.Visible = True

                            End If


                        End If

                    End If

                    ComprobarAlbaranAparcado()
                    Requery.InvokeOnClick()

                    If MStTPVInfo.OptionCajaActiva Then

                        AbrirCajaPin5()

                    End If

                End If
                MFrm.Dispose()
            End If
        End Sub
        ''' <summary>
        ''' Same sequence as cash payment, but the dialog opens with all payment methods available.
        ''' </summary>
        Private Sub BtnMultFormasPago_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnMultFormasPago.Click

            mFormaPagoSegunCliente = False

            If GrdTPV.RecordCount > 0 Then
                Dim Mfrm As frmMultFormasPago

                If Not RecordsState = Cyrinex.Lornezo.Engine.UI.RecordsState.Detached Then
                    Me.UpdateData(True)
                End If

                Mfrm = New frmMultFormasPago
                Mfrm.Albaran = CurrentRow("IDAlbaran")
                Mfrm.Total() = CDbl(NtbImpTotalA.Text)
                Mfrm.CentroGestion = MStTPVInfo.CentroGestion
                Mfrm.IDVendedor = CStr(CurrentRow("IDVendedor"))
                Mfrm.DescVendedor = advIdVendedor.Text
                Mfrm.TipoFormaPago = Cyrinex.Lornezo.Business.BusinessEnum.EnumTipoFormasPagoTPV.Todas
                If Mfrm.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    'Function ejecuta la instrucción base de datos para la actualización de los registros de la grid
                    Requery.InvokeOnClick()

                    'Function para mostrar total de la venta y las cuotas
                    MostrarPrecioTotTPV(CDbl(NtbImpTotalA.Text), Mfrm.Total)

                    'Function se recalcula el total de la grid y se comprueban los vales para su ejecución
                    ProcesoCobroEfectivo(Mfrm.Total)

                    'Function para comprobar si existe albaranes aparcados para su uso
                    ComprobarAlbaranAparcado()

                    If MStTPVInfo.OptionCajaActiva Then

                        AbrirCajaPin5()

                    End If

                End If
                Mfrm.Dispose()
            End If
        End Sub
        ''' <summary>
        ''' Only sales with lines and ticket printing off can use this. It reads the customer by
        ''' primary key and adds one payment row for the whole total, marked SegunCliente, with the
        ''' customer's own bank when one is set. The save happens only if the customer has a payment
        ''' method. A missing customer ID or an unknown customer does nothing.
        ''' </summary>
        Private Sub btnPagoPorCliente_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPagoPorCliente.Click

            If GrdTPV.RecordCount > 0 AndAlso Not MStTPVInfo.OptionTicket Then

                Dim oAV As Cyrinex.Lornezo.Business.TPV.AlbaranVentaFormaPago
                Dim oCliente As Cliente
                Dim dtCliente As DataTable
                Dim dr As DataRow
                Dim dt As DataTable
                Dim arg As Object()

                If Not RecordsState = Cyrinex.Lornezo.Engine.UI.RecordsState.Detached Then
                    Me.UpdateData(True)
                End If

                oCliente = New Cliente
                oAV = New Cyrinex.Lornezo.Business.TPV.AlbaranVentaFormaPago

                ' A nonzero Length result counts as True here.
                If Length(CurrentRow("IDCliente")) Then

                    arg = New Object() {CurrentRow("IDCliente")}
                    dtCliente = oCliente.SelOnPrimaryKey(arg)
                    If dtCliente.Rows.Count > 0 Then
                        dt = oAV.AddNew
                        dr = dt.NewRow()
                        dr.Item("IDAlbaran") = CurrentRow("IDAlbaran")

                        If Length(dtCliente.Rows(0)("IDBancoPropio")) > 0 Then
                            dr.Item("IDBancoPropio") = dtCliente.Rows(0)("IDBancoPropio")
                        End If

                        If Length(dtCliente.Rows(0)("IDFormaPago")) > 0 Then
                            dr.Item("IDFormaPago") = dtCliente.Rows(0)("IDFormaPago")

                            ' The full total goes into a single payment line, so nothing is left
                            ' to collect after this save.
                            dr.Item("Importe") = CDbl(NtbImpTotalA.Text)
                            dr.Item("SegunCliente") = True
                            mFormaPagoSegunCliente = True
                            dt.Rows.Add(dr)

                            oAV.Update(dt)

                            ' After the save, the terminal info, grid, window state, parked sales
                            ' and amounts are refreshed before the totals are shown with nothing
                            ' tendered.
                            LoadTPVInfo()
                            Requery.InvokeOnClick()
                            ComprobarEstadoVentana()
                            ComprobarAlbaranAparcado()
                            ActualizarImportes()

                            ' Mostrar total de la venta y las cuotas
                            MostrarPrecioTotTPV(CDbl(NtbImpTotalA.Text), 0.0)
                        Else
                            General.MsgInf("El cliente no tiene una Forma de Pago.")
                        End If
                    End If
                End If
            End If

        End Sub
        ''' <summary>
        ''' Reprints the current sale only when ticket printing is on. It then refreshes the window
        ''' state and, if needed, prints a return voucher through the voucher command handler.
        ''' </summary>
        Private Sub btnTicket_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTicket.Click
            Dim GeneraTicket As DataGeneraTicketTPV
            Dim ReturnData As DataResultGenerarTicketTPV

            If MStTPVInfo.OptionTicket Then

                ReturnData = New DataResultGenerarTicketTPV
                GeneraTicket = New DataGeneraTicketTPV

                GeneraTicket.IDAlbaranPasado = CurrentRow("IDAlbaran")
                GeneraTicket.IDTarjetaFidelizacion = Nz(CurrentRow("IDTarjetaFidelizacion"), String.Empty)

                ReturnData = LornezoApp.ExecuteTask(Of DataGeneraTicketTPV, DataResultGenerarTicketTPV) _
                                                   (AddressOf FacturaVentaCabecera.GenerarTicketTPV, GeneraTicket)

                ImprimirTicketTPV(ReturnData.TickectTPV, ReturnData.FormasCobro, _
                                  ReturnData.TipoIVA, ReturnData.PuntosVenta, _
                                  ReturnData.PuntosTotales, GeneraTicket.IDTarjetaFidelizacion)

                ComprobarEstadoVentana()

                ' Comprobamos si hay que generar un vale de devolución
                If ComprobarVales() Then
                    CmdTicketVale_Click(sender, New Janus.Windows.UI.CommandBars.CommandEventArgs(CmdTicketVale))
                End If

            End If


        End Sub
        Private Sub CmdTicket_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles CmdTicket.Click
            ' Lets the menu command share the button's logic, including its OptionTicket check.
            btnTicket_Click(sender, New System.EventArgs)
        End Sub
        Private Sub CmdTicketRegalo_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles CmdTicketRegalo.Click
            TicketRegalo()
        End Sub
        ''' <summary>
        ''' Gift ticket: it uses the same server-built ticket data but passes only the lines,
        ''' payment methods and VAT types to the printer, leaving out the loyalty points. Unlike
        ''' btnTicket_Click it does not check OptionTicket.
        ''' </summary>
        Private Sub TicketRegalo()
            Dim ReturnData As DataResultGenerarTicketTPV = New DataResultGenerarTicketTPV
            Dim GeneraTicket As DataGeneraTicketTPV = New DataGeneraTicketTPV

            GeneraTicket.IDAlbaranPasado = CurrentRow("IDAlbaran")
            GeneraTicket.IDTarjetaFidelizacion = Nz(CurrentRow("IDTarjetaFidelizacion"), String.Empty)

            ReturnData = LornezoApp.ExecuteTask(Of DataGeneraTicketTPV, DataResultGenerarTicketTPV) _
                                               (AddressOf FacturaVentaCabecera.GenerarTicketTPV, GeneraTicket)

            ImprimirTicketTPVRegalo(ReturnData.TickectTPV, ReturnData.FormasCobro, _
                              ReturnData.TipoIVA)

            ComprobarEstadoVentana()

        End Sub
        ''' <summary>
        ''' The command, the ticket button and the payment flows all reach TicketVale, either
        ''' directly or through this handler.
        ''' </summary>
        Private Sub CmdTicketVale_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles CmdTicketVale.Click
            TicketVale()
        End Sub
    End Class
End Namespace
