' Option Compare Text makes the = and <> string comparisons below case-insensitive. The form is a
' point-of-sale dialog that edits the customer, loyalty card, tariff, address and payment fields
' of a sale. It works in place on the header row (DrCabecera) and the line table (DtLineas) of a
' shared ClsTPVInfo. Load calls LoadData, which fills the lookups from the header while
' mblnLoading holds back the selection handlers. Changing the customer or tariff reruns the header
' business rules, decides between ticket and invoice from the tariff's TarifaPVP flag, then
' reprices every line. MBlnCambiandoCliente and MBlnCambiandoTarjeta stop the customer and card
' lookups from re-triggering each other.
Option Compare Text

Imports System.Windows.Forms

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.TPV
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Application.ERP.CommonClasses


Public Class frmDatosCliente
    Inherits FormBase

#Region "Atributos"
    ''' <summary>
    ''' Shared sale state; header and line edits plus the Modo flags set here are what the caller
    ''' reads once the dialog closes.
    ''' </summary>
    Protected MStTPVInfo As ClsTPVInfo
    ''' <summary>
    ''' Set by the text-changed and selection handlers to whether the header value differs from the
    ''' control's value.
    ''' </summary>
    Protected MBlnRecalcular As Boolean
    ''' <summary>
    ''' True while the customer handler fills in the loyalty card, so the card handler does not set
    ''' the customer back.
    ''' </summary>
    Protected MBlnCambiandoCliente As Boolean
    ''' <summary>
    ''' True while the card handler sets the customer, so the customer handler keeps the card it
    ''' came from.
    ''' </summary>
    Protected MBlnCambiandoTarjeta As Boolean
    ''' <summary>
    ''' True during LoadData, so the customer and tariff selection handlers skip their recalculation
    ''' while controls are filled from the header.
    ''' </summary>
    Protected mblnLoading As Boolean
    ''' <summary>
    ''' Guards txtDescPais_TextChanged, which rewrites its own Text and would otherwise handle its
    ''' own change again.
    ''' </summary>
    Private mblnCambiandoPais As Boolean
#End Region

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()
    End Sub

#End Region

#Region "Propiedades"
    ''' <summary>
    ''' Must be assigned before the form is shown, because Load calls LoadData, which reads it at
    ''' once.
    ''' </summary>
    Public Property TPVInfo() As ClsTPVInfo
        Get
            Return MStTPVInfo
        End Get
        Set(ByVal Value As ClsTPVInfo)
            MStTPVInfo = Value
        End Set
    End Property
#End Region

#Region "Métodos protegidos"

    ''' <summary>
    ''' Order matters: the tariff is set before its SelectedRow is read for TarifaPVP, and the
    ''' address before LoadDatosDireccion queries by it.
    ''' </summary>
    Protected Overridable Sub LoadData()
        mblnLoading = True
        If Not MStTPVInfo.ModoDatosCliente Then
            FrmDatosClie.Enabled = False
        End If
        If Not MStTPVInfo.ModoDatosDireccion Then
            FrmDireccion.Enabled = False
        End If
        AdvIDCliente.Value = MStTPVInfo.DrCabecera("IDCliente")
        AdvIDTarjetaFidelizacion.Value = MStTPVInfo.DrCabecera("IDTarjetaFidelizacion")
        AdvIDTarifa.Value = MStTPVInfo.DrCabecera("IDTarifa")
        ' Setting Checked fires chkTarifaPVP_CheckedChanged if the state changes, so loading can
        ' already flag ModoActualizarImportes and write Ticket.
        ChkTarifaPVP.Checked = CBool(AdvIDTarifa.SelectedRow.Item("TarifaPVP"))
        advIDDireccion.Value = MStTPVInfo.DrCabecera("IDDireccion")
        LoadDatosDireccion()
        AdvIDFormaPago.Value = MStTPVInfo.DrCabecera("IDFormaPago")
        advIDCondicionPago.Value = MStTPVInfo.DrCabecera("IDCondicionPago")
        AdvIDCliente.Focus()
        mblnLoading = False
    End Sub

    ''' <summary>
    ''' Reads the address with the current advIDDireccion value and copies the first row into the
    ''' text boxes; when no row matches, the boxes keep their previous text.
    ''' </summary>
    Protected Overridable Sub LoadDatosDireccion()
        Dim dtDireccion As DataTable

        Dim bpClienteDireccion As New ClienteDireccion
        dtDireccion = bpClienteDireccion.Filter( _
            New FilterItem("IDDireccion", FilterOperator.Equal, advIDDireccion.Value), Nothing, Nothing)
        If Not dtDireccion Is Nothing AndAlso dtDireccion.Rows.Count > 0 Then
            ' Each field is converted only when Length reports content, so null columns become
            ' empty text instead of going through CStr.
            If Length(dtDireccion.Rows(0)("CifCliente")) > 0 Then
                txtCifCliente.Text = CStr(dtDireccion.Rows(0)("CifCliente"))
            Else
                txtCifCliente.Text = String.Empty
            End If
            If Length(dtDireccion.Rows(0)("RazonSocial")) > 0 Then
                txtRazonSocial.Text = CStr(dtDireccion.Rows(0)("RazonSocial"))
            Else
                txtRazonSocial.Text = String.Empty
            End If
            If Length(dtDireccion.Rows(0)("Direccion")) > 0 Then
                txtDireccion.Text = CStr(dtDireccion.Rows(0)("Direccion"))
            Else
                txtDireccion.Text = String.Empty
            End If
            If Length(dtDireccion.Rows(0)("CodPostal")) > 0 Then
                txtCodPostal.Text = CStr(dtDireccion.Rows(0)("CodPostal"))
            Else
                txtCodPostal.Text = String.Empty
            End If
            If Length(dtDireccion.Rows(0)("Poblacion")) > 0 Then
                txtPoblacion.Text = CStr(dtDireccion.Rows(0)("Poblacion"))
            Else
                txtPoblacion.Text = String.Empty
            End If
            If Length(dtDireccion.Rows(0)("Provincia")) > 0 Then
                txtProvincia.Text = CStr(dtDireccion.Rows(0)("Provincia"))
            Else
                txtProvincia.Text = String.Empty
            End If
            ' The country code is written into the description box; its TextChanged handler then
            ' replaces it with the country's description.
            If Length(dtDireccion.Rows(0)("IDPais")) > 0 Then
                txtDescPais.Text = CStr(dtDireccion.Rows(0)("IDPais"))
            Else
                txtDescPais.Text = String.Empty
            End If
            If Length(dtDireccion.Rows(0)("Telefono")) > 0 Then
                txtTelefono1.Text = CStr(dtDireccion.Rows(0)("Telefono"))
            Else
                txtTelefono1.Text = String.Empty
            End If
            If Length(dtDireccion.Rows(0)("Fax")) > 0 Then
                txtFax.Text = CStr(dtDireccion.Rows(0)("Fax"))
            Else
                txtFax.Text = String.Empty
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reprices lines for a customer/tariff pair and returns at once if either is empty. A copy of
    ''' the header with the new customer, tariff and today's date serves as context for the IDTarifa
    ''' rule of each line.
    ''' </summary>
    Protected Overridable Sub ActualizarTarifa(ByVal IDCliente As String, ByVal IDTarifa As String)
        If Length(IDCliente) = 0 OrElse Length(IDTarifa) = 0 Then Return
        If Not (MStTPVInfo.DtLineas Is Nothing) AndAlso MStTPVInfo.DtLineas.Rows.Count > 0 Then
            Dim BLAVLinea As New AlbaranVentaLinea
            Dim bdLinea As BusinessData
            Dim dr As DataRow
            Dim bdCabecera As New BusinessData(MStTPVInfo.DrCabecera)
            bdCabecera("IDCliente") = IDCliente
            bdCabecera("IDTarifa") = IDTarifa
            bdCabecera("Fecha") = Today
            ' Select() with no arguments returns all rows as an array, so writing into the rows
            ' does not disturb the loop.
            For Each dr In MStTPVInfo.DtLineas.Select
                ' Text lines are left untouched; every other line gets the full rule result copied
                ' back column by column.
                If dr("tipoLineaAlbaran") <> enumavlTipoLineaAlbaran.AlbaranLineaTexto Then
                    bdLinea = New BusinessData(dr)
                    bdLinea = BLAVLinea.ApplyBusinessRule("IDTarifa", IDTarifa, bdLinea, bdCabecera)
                    Dim dc As DataColumn
                    For Each dc In dr.Table.Columns
                        dr.Item(dc.ColumnName) = bdLinea(dc.ColumnName)
                    Next
                End If
            Next
            ' Raised only when lines exist, so an empty sale leaves the flag as it was.
            MStTPVInfo.ModoActualizarTarifa = True
        End If
    End Sub

    ''' <summary>
    ''' Zero means no invoice address and changes nothing; otherwise every line gets the same
    ''' IDDireccionFra.
    ''' </summary>
    Protected Overridable Sub ActualizarDireccionFra(ByVal IDDireccionFra As Integer)
        If IDDireccionFra = 0 Then Return
        If Not (MStTPVInfo.DtLineas Is Nothing) AndAlso MStTPVInfo.DtLineas.Rows.Count > 0 Then
            Dim dr As DataRow
            For Each dr In MStTPVInfo.DtLineas.Select
                dr.Item("IDDireccionFra") = IDDireccionFra
            Next
        End If
    End Sub

    ''' <summary>
    ''' Copies the header's payment form and condition onto every line; it requires DtLineas to be
    ''' set, as there is no Nothing check here.
    ''' </summary>
    Protected Overridable Sub ActualizarLineasCliente()
        If MStTPVInfo.DtLineas.Rows.Count > 0 Then
            Dim dr As DataRow
            For Each dr In MStTPVInfo.DtLineas.Select
                dr("IDFormaPago") = MStTPVInfo.DrCabecera("IDFormaPago")
                dr("IDCondicionPago") = MStTPVInfo.DrCabecera("IDCondicionPago")
            Next
        End If
    End Sub

    ''' <summary>
    ''' Recomputes only lines whose Especial is False; the filter is composed into an expression
    ''' that DataTable.Select accepts.
    ''' </summary>
    Protected Overridable Sub ActualizarCondicionesPago(ByVal IDCondicionPago As String, ByVal DtoProntoPago As Double, ByVal RecFinan As Double)
        If Not (MStTPVInfo.DtLineas Is Nothing) AndAlso MStTPVInfo.DtLineas.Rows.Count > 0 Then
            Dim BLAVLinea As New AlbaranVentaLinea
            Dim bdLinea As BusinessData
            Dim dr As DataRow
            Dim bdCabecera As New BusinessData(MStTPVInfo.DrCabecera)
            Dim fLineas As New Filter
            fLineas.Add(New BooleanFilterItem("Especial", False))
            For Each dr In MStTPVInfo.DtLineas.Select(fLineas.Compose(New AdoFilterComposer))
                bdLinea = New BusinessData(dr)
                ' An empty condition code is stored as DBNull rather than an empty string.
                If Length(IDCondicionPago) = 0 Then
                    bdLinea("IDCondicionPago") = DBNull.Value
                Else
                    bdLinea("IDCondicionPago") = IDCondicionPago
                End If
                Dim DtoLinea As Double
                If DtoProntoPago <> 0 Then
                    DtoLinea = DtoProntoPago
                Else
                    DtoLinea = 0
                End If
                ' The prompt-payment discount goes through the line's business rule with the
                ' header as context, and every column of the result is written back to the row.
                bdLinea = BLAVLinea.ApplyBusinessRule("DtoProntoPago", DtoLinea, bdLinea, bdCabecera)
                Dim dc As DataColumn
                For Each dc In dr.Table.Columns
                    dr.Item(dc.ColumnName) = bdLinea(dc.ColumnName)
                Next
            Next
        End If
    End Sub
#End Region

#Region "Eventos"

    ''' <summary>
    ''' Shortcuts: F1 invoice address, F2 convert to invoice, F11 accept, F12 or Escape cancel; each
    ''' simply clicks the matching button.
    ''' </summary>
    Protected Overridable Sub frmDatosCliente_KeyDown _
        (ByVal sender As Object, ByVal e As KeyEventArgs) _
        Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 Then
            btnDireccionFactura.PerformClick()
        End If
        If e.KeyCode = Keys.F2 Then
            btnGenerarFactura.PerformClick()
        End If
        If e.KeyCode = Keys.F11 Then
            BtnAceptar.PerformClick()
        End If
        If e.KeyCode = Keys.F12 Then
            BtnCancelar.PerformClick()
        End If
        If e.KeyCode = Keys.Escape Then
            BtnCancelar.PerformClick()
        End If
    End Sub

    Protected Overridable Sub frmDatosCliente_Load _
        (ByVal sender As Object, ByVal e As EventArgs) _
        Handles MyBase.Load
        LoadData()
    End Sub

    ''' <summary>
    ''' Does nothing without a customer code. On OK, the new address from the sub-dialog becomes
    ''' both the delivery and the invoice address in the header, is pushed to every line, and
    ''' ModoCambioDireccionFra is raised.
    ''' </summary>
    Protected Overridable Sub btnDireccionFactura_Click _
        (ByVal sender As Object, ByVal e As EventArgs) _
        Handles btnDireccionFactura.Click
        If Length(AdvIDCliente.Text) > 0 Then
            Dim frm As New frmAltaDatosCliente
            frm.Cliente = AdvIDCliente.Text
            frm.DescCliente = CStr(AdvIDCliente.SelectedRow("DescCliente"))
            frm.CifCliente = CStr(AdvIDCliente.SelectedRow("CIFCliente"))
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim IDDireccion As Integer
                IDDireccion = frm.IDDireccion
                advIDDireccion.Value = IDDireccion
                MStTPVInfo.DrCabecera("IDDireccion") = IDDireccion
                MStTPVInfo.DrCabecera("IDDireccionFra") = IDDireccion
                ActualizarDireccionFra(IDDireccion)
                MStTPVInfo.ModoCambioDireccionFra = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Acts only when the header is a ticket: it switches it to an invoice, refreshes the document
    ''' description, flags ModoGeneraFactura and accepts, so the dialog closes with OK.
    ''' </summary>
    Protected Overridable Sub btnGenerarFactura_Click _
    (ByVal sender As Object, ByVal e As EventArgs) _
    Handles btnGenerarFactura.Click
        If CBool(MStTPVInfo.DrCabecera("Ticket")) Then
            MStTPVInfo.OptionTicket = False
            MStTPVInfo.DrCabecera("Ticket") = False
            MStTPVInfo.DrCabecera("TipoDocumento") = enumTipoDocumento.Factura
            MStTPVInfo.DescTipoDocumento = CommonMembers.RecuperarDescripcionEnumerado("enumTipoDocumento", CType(MStTPVInfo.DrCabecera("TipoDocumento"), Integer))
            MStTPVInfo.ModoGeneraFactura = True

            BtnAceptar.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' Stores DtoProntoPago only when a payment condition is selected and has one; the dialog
    ''' returns OK in both branches.
    ''' </summary>
    Protected Overridable Sub BtnAceptar_Click _
        (ByVal sender As Object, ByVal e As EventArgs) _
        Handles BtnAceptar.Click
        If Not (advIDCondicionPago.SelectedRow Is Nothing) AndAlso Length(advIDCondicionPago.SelectedRow.Item("DtoProntoPago")) > 0 Then
            MStTPVInfo.DtoProntoPago = CDbl(advIDCondicionPago.SelectedRow.Item("DtoProntoPago"))
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If

    End Sub

    ''' <summary>
    ''' Finds each open form whose Name matches the one ExpertisApp returns for "TPVGV", treats it
    ''' as ControlVentas and clicks its Cancel control, then closes this dialog with Cancel.
    ''' </summary>
    Protected Overridable Sub BtnCancelar_Click _
        (ByVal sender As Object, ByVal e As EventArgs) _
        Handles BtnCancelar.Click

        Dim TPVForm As Form = ExpertisApp.GetForm("TPVGV")

        For Each frm As Form In System.Windows.Forms.Application.OpenForms
            If frm.Name = TPVForm.Name Then
                CType(frm, ControlVentas).Cancel.InvokeOnClick()
            End If
        Next


        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Refuses a customer change once payment rows exist in tbAlbaranVentaFormaPago for this
    ''' IDAlbaran: the control is restored from the header and a stop message is shown. Under Option
    ''' Compare Text, "c001" against "C001" does not count as a change.
    ''' </summary>
    Protected Overridable Sub advIDCliente_TextChanged _
        (ByVal sender As Object, ByVal e As EventArgs) _
        Handles AdvIDCliente.TextChanged
        If Not MStTPVInfo.DrCabecera("IDCliente") Is DBNull.Value Then
            MBlnRecalcular = (MStTPVInfo.DrCabecera("IDCliente") <> AdvIDCliente.Value)
            If (MBlnRecalcular = True) Then
                Dim fLinea As New Filter
                fLinea.Add("IDAlbaran", FilterOperator.Equal, MStTPVInfo.DrCabecera("IDAlbaran"))
                Dim bdLinea As New DataEngine
                Dim dtLinea As DataTable = bdLinea.Filter("tbAlbaranVentaFormaPago", fLinea, Nothing, Nothing, False, False)
                If Not IsNothing(dtLinea) AndAlso dtLinea.Rows.Count > 0 Then
                    AdvIDCliente.Value = MStTPVInfo.DrCabecera("IDCliente")
                    AdvIDCliente.Text = MStTPVInfo.DrCabecera("IDCliente")
                    ExpertisApp.GenerateMessage("No se puede cambiar el cliente de un Ticket cobrado.", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    Exit Sub
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Ignored while loading. Unless the card handler started it, the first card and the default
    ''' delivery address of the new customer are looked up first; then the header is rebuilt through
    ''' the IDCliente and Ticket rules and the lines are repriced.
    ''' </summary>
    Protected Overridable Sub advIDCliente_SelectionChanged _
        (ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) _
        Handles AdvIDCliente.SelectionChanged
        If Not mblnLoading Then
            If Not MBlnCambiandoTarjeta Then
                AdvIDTarjetaFidelizacion.Value = Nothing
                AdvIDTarjetaFidelizacion.Text = String.Empty
                MBlnCambiandoCliente = True
                Dim dtTarjeta As DataTable
                Dim bpTarjeta As New Cyrinex.Expertis.Business.TPV.TarjetaFidelizacion

                ' Only the first card found for the customer is used; with none, the header card
                ' is set to DBNull.
                dtTarjeta = bpTarjeta.Filter(New FilterItem("IDCliente", FilterOperator.Equal, e.Selected.Rows(0)("IDCliente")), Nothing, Nothing)
                If Not dtTarjeta Is Nothing AndAlso dtTarjeta.Rows.Count > 0 Then
                    AdvIDTarjetaFidelizacion.Value = dtTarjeta.Rows(0)("IDTarjetaFidelizacion")
                    MStTPVInfo.DrCabecera("IDTarjetaFidelizacion") = AdvIDTarjetaFidelizacion.Text
                Else
                    MStTPVInfo.DrCabecera("IDTarjetaFidelizacion") = DBNull.Value
                End If

                Dim FLinea As New Filter

                ' The address picked must be flagged both Envio = 1 and PredeterminadaEnvio = 1;
                ' if none matches, the address lookup keeps its value.
                FLinea.Add("IDCliente", FilterOperator.Equal, e.Selected.Rows(0)("IDCliente"))
                FLinea.Add("Envio", FilterOperator.Equal, 1)
                FLinea.Add("PredeterminadaEnvio", FilterOperator.Equal, 1)

                Dim dtDireccion As DataTable

                Dim bpClienteDireccion As New ClienteDireccion
                dtDireccion = bpClienteDireccion.Filter(FLinea, Nothing, Nothing)
                If Not dtDireccion Is Nothing AndAlso dtDireccion.Rows.Count > 0 Then
                    advIDDireccion.Value = dtDireccion.Rows(0)("IDDireccion")
                End If
                MBlnCambiandoCliente = False
            End If

            MStTPVInfo.DrCabecera("IDCliente") = AdvIDCliente.Value
            MBlnRecalcular = (MStTPVInfo.DrCabecera("IDCliente") <> e.Selected.Rows(0)("IDCliente"))
            If Length(AdvIDCliente.Value) > 0 Then
                If MBlnRecalcular = True Then

                    Me.Cursor = Cursors.WaitCursor

                    If Length(AdvIDCliente.Value) = 0 Then
                        'Si se ha quitado el cliente, actualizamos a la que hubiera antes
                        Me.ActualizarTarifa(String.Empty, CStr(MStTPVInfo.DrCabecera("IDTarifa") & String.Empty))
                    End If

                    MBlnRecalcular = False
                    Me.Cursor = Cursors.Arrow

                End If
                'recuparamos los datos del cliente correspondiente
                Dim BusinessData As BusinessData
                ' Rules run on a copy of the header, and every column is then copied back, so any
                ' field the rule fills replaces the header's value.
                BusinessData = New BusinessData(MStTPVInfo.DrCabecera)
                Dim AlbaranBPVenta As New AlbaranVentaCabecera
                BusinessData = AlbaranBPVenta.ApplyBusinessRule( _
                        "IDCliente", MStTPVInfo.DrCabecera("IDCliente"), BusinessData, Nothing)

                Dim Column As DataColumn
                For Each Column In MStTPVInfo.DrCabecera.Table.Columns
                    MStTPVInfo.DrCabecera(Column.ColumnName) = BusinessData(Column.ColumnName)
                Next

                ' The tariff comes from the header the customer rule just rewrote, and its
                ' TarifaPVP flag decides ticket (factTicket) or invoice.
                AdvIDTarifa.Value = MStTPVInfo.DrCabecera("IDTarifa")
                ChkTarifaPVP.Checked = CBool(AdvIDTarifa.SelectedRow.Item("TarifaPVP"))
                If ChkTarifaPVP.Checked = True Then
                    MStTPVInfo.DrCabecera("TipoDocumento") = enumTipoDocumento.factTicket
                    MStTPVInfo.OptionTicket = True
                    MStTPVInfo.DrCabecera("Ticket") = True
                Else
                    MStTPVInfo.DrCabecera("TipoDocumento") = enumTipoDocumento.Factura
                    MStTPVInfo.OptionTicket = False
                    MStTPVInfo.DrCabecera("Ticket") = False
                End If

                ' The Ticket rule runs after the document type is chosen, so fields it derives
                ' from Ticket see the new value.
                Dim bdAlbaran As New BusinessData(MStTPVInfo.DrCabecera)
                bdAlbaran = AlbaranBPVenta.ApplyBusinessRule( _
                        "Ticket", MStTPVInfo.DrCabecera("Ticket"), bdAlbaran, Nothing)

                For Each Column In MStTPVInfo.DrCabecera.Table.Columns
                    MStTPVInfo.DrCabecera(Column.ColumnName) = bdAlbaran(Column.ColumnName)
                Next
                MStTPVInfo.DescTipoDocumento = CommonMembers.RecuperarDescripcionEnumerado("enumTipoDocumento", CType(MStTPVInfo.DrCabecera("TipoDocumento"), Integer))

                ' Lines are updated last, after the header has been rewritten, so they take the
                ' new tariff and payment fields.
                ActualizarTarifa(CStr(AdvIDCliente.Value), CStr(AdvIDTarifa.Value & String.Empty))
                ActualizarLineasCliente()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stores the chosen address in the header and refreshes the address text boxes from it.
    ''' </summary>
    Protected Overridable Sub advIDDireccion_SelectionChanged _
        (ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) _
        Handles advIDDireccion.SelectionChanged
        MStTPVInfo.DrCabecera("IDDireccion") = advIDDireccion.Value
        LoadDatosDireccion()
    End Sub

    ''' <summary>
    ''' Limits the address lookup to addresses of the customer code currently typed.
    ''' </summary>
    Protected Overridable Sub advIDDireccion_SetPredefinedFilter _
        (ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) _
        Handles advIDDireccion.SetPredefinedFilter
        e.Filter.Add("IDCliente", FilterOperator.Equal, AdvIDCliente.Text)
    End Sub

    ''' <summary>
    ''' With a selection, stores the condition in the header and recomputes the lines using the
    ''' condition's DtoProntoPago.
    ''' </summary>
    Protected Overridable Sub advIDCondicionPago_SelectionChanged _
        (ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs)
        If Not e.Selected Is Nothing AndAlso e.Selected.Rows.Count > 0 Then
            MStTPVInfo.DrCabecera("IDCondicionPago") = advIDCondicionPago.Value
            ActualizarCondicionesPago(CStr(advIDCondicionPago.Value), _
                CDbl(e.Selected.Rows(0)("DtoProntoPago")), _
                CDbl(e.Selected.Rows(0)("RecFinan")))
        End If
    End Sub

    ''' <summary>
    ''' When the condition is cleared, lines get a null condition and a zero discount.
    ''' </summary>
    Protected Overridable Sub advIDCondicionPago_LostFocus _
        (ByVal sender As Object, ByVal e As EventArgs)
        If Length(advIDCondicionPago.Value) = 0 Then
            ActualizarCondicionesPago(Nothing, _
                0, 0)
        End If
    End Sub

    ''' <summary>
    ''' Same guard as for the customer: with payment rows recorded, the tariff is restored from the
    ''' header and a stop message is shown.
    ''' </summary>
    Protected Overridable Sub AdvIDTarifa_TextChanged _
        (ByVal sender As Object, ByVal e As EventArgs) _
        Handles AdvIDTarifa.TextChanged
        If Not MStTPVInfo.DrCabecera("IDTarifa") Is DBNull.Value Then
            MBlnRecalcular = (MStTPVInfo.DrCabecera("IDTarifa") <> AdvIDTarifa.Text)
            If (MBlnRecalcular = True) Then
                Dim fLinea As New Filter
                fLinea.Add("IDAlbaran", FilterOperator.Equal, MStTPVInfo.DrCabecera("IDAlbaran"))
                Dim bdLinea As New DataEngine
                Dim dtLinea As DataTable = bdLinea.Filter("tbAlbaranVentaFormaPago", fLinea, Nothing, Nothing, False, False)
                If Not IsNothing(dtLinea) AndAlso dtLinea.Rows.Count > 0 Then
                    AdvIDTarifa.Value = MStTPVInfo.DrCabecera("IDTarifa")
                    AdvIDTarifa.Text = MStTPVInfo.DrCabecera("IDTarifa")
                    ExpertisApp.GenerateMessage("No se puede cambiar la tarifa de un Ticket cobrado.", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                    Exit Sub
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Skipped when the customer handler set the card. Otherwise the card's IDCliente becomes the
    ''' customer, with MBlnCambiandoTarjeta raised so the customer handler keeps this card, and the
    ''' card code is stored in the header.
    ''' </summary>
    Protected Overridable Sub advIdTarjetaFidelizacion_SelectionChanged _
        (ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) _
        Handles AdvIDTarjetaFidelizacion.SelectionChanged

        If Not MBlnCambiandoCliente Then
            If Not e.Selected Is Nothing AndAlso e.Selected.Rows.Count > 0 Then
                MBlnCambiandoTarjeta = True
                AdvIDCliente.Value = e.Selected.Rows(0)("IDCliente")
                MBlnCambiandoTarjeta = False
                MStTPVInfo.DrCabecera("IDTarjetaFidelizacion") = AdvIDTarjetaFidelizacion.Text
            End If
        End If


    End Sub

    ''' <summary>
    ''' Ignored while loading. Stores the tariff, reprices the lines, picks ticket or invoice from
    ''' TarifaPVP, applies the Ticket rule to the header and refreshes the document description.
    ''' </summary>
    Protected Overridable Sub AdvIDTarifa_SelectionChanged _
        (ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) _
        Handles AdvIDTarifa.SelectionChanged

        If Not mblnLoading Then
            MStTPVInfo.DrCabecera("IDTarifa") = AdvIDTarifa.Value
            MBlnRecalcular = (MStTPVInfo.DrCabecera("IDTarifa") <> e.Selected.Rows(0)("IDTarifa"))
            ActualizarTarifa(MStTPVInfo.DrCabecera("IDCliente") & String.Empty, AdvIDTarifa.Value)
            ChkTarifaPVP.Checked = CBool(e.Selected.Rows(0).Item("TarifaPVP"))
            If ChkTarifaPVP.Checked = True Then
                MStTPVInfo.DrCabecera("TipoDocumento") = enumTipoDocumento.factTicket
                MStTPVInfo.OptionTicket = True
                MStTPVInfo.DrCabecera("Ticket") = True
            Else
                MStTPVInfo.DrCabecera("TipoDocumento") = enumTipoDocumento.Factura
                MStTPVInfo.OptionTicket = False
                MStTPVInfo.DrCabecera("Ticket") = False
            End If
            Dim bdAlbaran As New BusinessData(MStTPVInfo.DrCabecera)
            Dim AlbaranBPVenta As New AlbaranVentaCabecera

            bdAlbaran = AlbaranBPVenta.ApplyBusinessRule( _
                    "Ticket", MStTPVInfo.DrCabecera("Ticket"), bdAlbaran, Nothing)

            Dim Column As DataColumn
            For Each Column In MStTPVInfo.DrCabecera.Table.Columns
                MStTPVInfo.DrCabecera(Column.ColumnName) = bdAlbaran(Column.ColumnName)
            Next
            MStTPVInfo.DescTipoDocumento = CommonMembers.RecuperarDescripcionEnumerado("enumTipoDocumento", CType(MStTPVInfo.DrCabecera("TipoDocumento"), Integer))
        End If
    End Sub
    ''' <summary>
    ''' Replaces a country code with its description, or clears the box for an unknown code. The
    ''' guard makes the TextChanged raised by that assignment return at once.
    ''' </summary>
    Protected Overridable Sub txtDescPais_TextChanged _
        (ByVal sender As Object, ByVal e As EventArgs) _
        Handles txtDescPais.TextChanged
        If Length(txtDescPais.Text) > 0 AndAlso Not mblnCambiandoPais Then
            Dim dtPais As DataTable

            Dim bpPais As New Pais
            dtPais = bpPais.SelOnPrimaryKey(txtDescPais.Text)
            mblnCambiandoPais = True
            If Not dtPais Is Nothing AndAlso dtPais.Rows.Count > 0 Then
                txtDescPais.Text = CType(dtPais.Rows(0)("DescPais"), String)
            Else
                txtDescPais.Text = String.Empty
            End If
            mblnCambiandoPais = False
        End If
    End Sub

    ''' <summary>
    ''' Runs on every state change, including those made in code by LoadData and the selection
    ''' handlers, flagging amounts for recalculation and copying the check state into Ticket.
    ''' </summary>
    Protected Overridable Sub chkTarifaPVP_CheckedChanged _
        (ByVal sender As Object, ByVal e As EventArgs) _
        Handles ChkTarifaPVP.CheckedChanged
        MStTPVInfo.ModoActualizarImportes = True
        MStTPVInfo.DrCabecera("Ticket") = ChkTarifaPVP.Checked
    End Sub


#End Region

End Class
