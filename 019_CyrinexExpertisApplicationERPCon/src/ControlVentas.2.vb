' Handles the buttons of a point-of-sale sales screen whose record is a delivery-note header: it
' prints a ticket with a voucher, invoices the current note, parks and un-parks notes, assigns
' loyalty points, shows the total on the customer display, scrolls the button panels, enters
' quantities and applies terminal settings. Every handler works on the shared header in
' CurrentRow, the line grid GrdTPV and the terminal settings in MStTPVInfo. Most handlers first
' save pending changes with UpdateData(True) or Ok, then Requery, so they act on the stored
' record. Option Compare Text makes string comparisons here, such as the button-name Select Case,
' ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Partial Public Class ControlVentas
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Windows Form Designer generated code "

#End Region

#Region "Declarations"
#End Region

    '************************************************************************
    '* Procedimiento:    TicketVale
    '************************************************************************
    Private Sub TicketVale()
        ' Builds the request from the current header, has the GenerarTicketVale task produce the
        ' ticket and its voucher, and prints both from the task's result.
        Dim DatosTicketVale As New Cyrinex.Expertis.Business.Negocio.FacturaVentaCabecera.DataResultGenerarTicketTPVVale
        Dim Datos As New Cyrinex.Expertis.Business.Negocio.FacturaVentaCabecera.DataGeneraTicketTPV
        Datos.IDAlbaranPasado = CurrentRow("IDAlbaran")
        ' A header with no loyalty card passes an empty string instead of DBNull.
        Datos.IDTarjetaFidelizacion = Nz(CurrentRow("IDTarjetaFidelizacion"), String.Empty)
        DatosTicketVale = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Negocio.FacturaVentaCabecera.DataGeneraTicketTPV, Cyrinex.Expertis.Business.Negocio.FacturaVentaCabecera.DataResultGenerarTicketTPVVale)(AddressOf Cyrinex.Expertis.Business.Negocio.FacturaVentaCabecera.GenerarTicketVale, Datos)
        ImprimirTicketTPVVale(DatosTicketVale.TickectTPV, DatosTicketVale.DatosVale)
        ' Runs after printing so the screen state reflects the generated ticket.
        Me.ComprobarEstadoVentana()
    End Sub


    '************************************************************************
    '* Procedimiento:    btnFactura_Click
    '************************************************************************

    Private Sub btnFactura_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFactura.Click
        Me.CrearFactura()
    End Sub


    '>Proyecto_Facturas
    Protected Overridable Sub CrearFactura()
        GrdTPV.Update()

        ' A header without IDAlbaran, such as an unsaved sale, ends the method without any
        ' message.
        If Length(CurrentRow("IDAlbaran")) > 0 Then
            ' Only customers with the general billing type are invoiced here; every other type
            ' gets the warning at the end.
            If CurrentRow("TipoFacturacion") = enummcTipoFacturacion.General Then
                Dim clFecha As Date = clbFechaAlbaran.Value
                Dim linea As New FacturaVentaLinea
                ' Lines of FacturaVentaLinea that carry this IDAlbaran mean the note is already
                ' invoiced, so the existing invoice is shown instead of a new one being created.
                Dim dtLinea As DataTable = linea.Filter(New FilterItem("IDAlbaran", FilterOperator.Equal, CurrentRow("IDAlbaran")), Nothing, Nothing)
                '>Proyecto Facturas
                If dtLinea Is Nothing OrElse dtLinea.Rows.Count = 0 Then
                    ' The "|" in the text is filled with vbNewLine, which splits the question over
                    ' two lines.
                    If ExpertisApp.GenerateMessage("Se procederá a crear una Factura.|¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, vbNewLine) = System.Windows.Forms.DialogResult.Yes Then
                        'Factura Completa, se factura todo.
                        ' Parametros para el proceso
                        Dim IDsAlbaranesAFacturar() As Integer = New Integer(0) {}
                        ' The billing process takes an array of notes; here it holds just the
                        ' current one.
                        IDsAlbaranesAFacturar(0) = CurrentRow("IDAlbaran")

                        ' Lanzamos el proceso
                        Dim data As New DataPrcFacturacionGeneral(IDsAlbaranesAFacturar, Nothing, clFecha, True)
                        ' Two processes run in order on the same engine: the first builds the
                        ' invoice proposal from the note, and the second takes that result and
                        ' updates it as a normal invoice.
                        Dim bs As New Cyrinex.Expertis.Engine.BE.DataEngine

                        ' Esperamos que devuelva la tabla de facturas creada
                        Dim rst As ResultFacturacion = bs.RunProcess(GetType(PrcFacturacionGeneral), data)

                        ' Procesamos la tabla de facturas creada ahora
                        Dim dt As New DataPrcActualizarFactura(rst, enumTipoFactura.Normal)

                        Dim rstUPDATE As ResultFacturacion = bs.RunProcess(GetType(PrcActualizarFactura), dt)
                        ' The log is handled only when the update process returned a result.
                        If rstUPDATE IsNot Nothing Then CommonMembers.TratarLog(rstUPDATE.Log, enumTipoDocumentoCreado.FacturaVenta, False, False, Nothing)
                        ' The follow-up steps run only when the log reports at least one created
                        ' element; otherwise only the cursor is reset.
                        If Not (rstUPDATE Is Nothing OrElse rstUPDATE.Log Is Nothing OrElse rstUPDATE.Log.CreatedElements Is Nothing OrElse rstUPDATE.Log.CreatedElements.Length <= 0) Then

                            ' The proposed invoices are posted to accounting before they are
                            ' shown.
                            General.ContabilizarFactura(rstUPDATE.PropuestaFacturas)

                            ' Mostramos al usuario las facturas que se han creado
                            Dim Factura As New frmFactura
                            ' The invoice form gets the terminal's management centre and cash
                            ' register from the shared settings.
                            Factura.CentroGestion = MStTPVInfo.CentroGestion
                            Factura.Caja = MStTPVInfo.Caja
                            Factura.dtFactura = rstUPDATE.PropuestaFacturas
                            Factura.IntIDAlbaran = CurrentRow("IDAlbaran")
                            Factura.AbrirFormulario()

                            ' A header still in the added state is saved first, so the Requery
                            ' reloads the data changed by the invoicing. Ticket and TipoDocumento
                            ' are then set on that fresh row, saved through Ok and reloaded again.
                            If RecordsState = UI.RecordsState.Added Then Me.UpdateData(True)
                            Requery.InvokeOnClick()
                            CurrentRow("Ticket") = False
                            CurrentRow("TipoDocumento") = enummcTipoDocumento.Factura
                            Ok.InvokeOnClick()
                            Requery.InvokeOnClick()
                        End If
                        ' Runs whether or not any invoice was created.
                        Me.Cursor = Cursors.Default
                    Else
                        ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Else
                    'Hay una factura
                    Dim FactCab As New FacturaVentaCabecera
                    ' Only the invoice of the first matching line is opened.
                    Dim dtFactCab As DataTable = FactCab.SelOnPrimaryKey(dtLinea.Rows(0).Item("IDFactura"))
                    If dtFactCab IsNot Nothing AndAlso dtFactCab.Rows.Count > 0 Then
                        Dim FacturaOld As New frmFactura
                        FacturaOld.CentroGestion = MStTPVInfo.CentroGestion
                        FacturaOld.Caja = MStTPVInfo.Caja
                        FacturaOld.IntIDAlbaran = CurrentRow("IDAlbaran")
                        FacturaOld.dtFactura = dtFactCab
                        ' The label is changed because this form shows an invoice that already
                        ' exists.
                        FacturaOld.lblFactura.Text = "Factura Nº:"
                        FacturaOld.AbrirFormulario()
                    End If
                End If
            Else
                ' The "|" in the message is filled with the customer's IDCliente.
                ExpertisApp.GenerateMessage("El Cliente | no admite el modo de facturación general. Facture el albarán por autofacturación.", _
MessageBoxButtons.OK, MessageBoxIcon.Exclamation, CurrentRow("IDCliente"))
            End If
        End If
    End Sub


    '************************************************************************
    '* Procedimiento:    BtnAparcarAlbaran_Click
    '************************************************************************

    Private Sub BtnAparcarAlbaran_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAparcarAlbaran.Click

        ' Parking needs at least one line in the sale.
        If GrdTPV.RowCount > 0 Then

            If Not CurrentRow("Aparcado") Then

                ' Parks when neither a ticket nor an invoice has been generated, or when the
                ' record has unsaved changes. For example, a note with a ticket that is in the
                ' Modified state is still parked.
                If Not (ComprobarTicketGenerado() OrElse ComprobarFacturaGenerada()) OrElse Me.RecordsState = UI.RecordsState.Modified Then

                    CurrentRow("Aparcado") = True
                    ' The flag is saved and reloaded before the message, so NAlbaran is read from
                    ' the stored record. The new-sale click then clears the screen.
                    Me.UpdateData(True)
                    Requery.InvokeOnClick()
                    ExpertisApp.GenerateMessage("Albarán: | aparcado.", MessageBoxButtons.OK, MessageBoxIcon.Information, CurrentRow("NAlbaran"))
                    btnNuevaVenta.PerformClick()

                End If


            Else

                ExpertisApp.GenerateMessage("Esté albarán ya se encuentra aparcado.", MessageBoxButtons.OK _
                                            , MessageBoxIcon.Exclamation)

            End If

        Else

            ExpertisApp.GenerateMessage("No existen lineas en la venta.", MessageBoxButtons.OK _
                                        , MessageBoxIcon.Exclamation)

        End If


    End Sub

    '************************************************************************
    '* Procedimiento:    btnAsigPuntos_Click
    '************************************************************************
    Private Sub btnAsigPuntos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAsigPuntos.Click
        ' The card is read from the header held in MStTPVInfo, not from CurrentRow. A sale without
        ' a card stops here.
        If Not Length(MStTPVInfo.DrCabecera("IDTarjetaFidelizacion")) > 0 Then
            ExpertisApp.GenerateMessage("No hay ninguna Tarjeta de Fidelización asociada a esta venta.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Dim f As New frmPuntosMarketing()
        ' Pending additions or edits are saved so the points form works with a stored IDAlbaran.
        If Me.RecordsState = UI.RecordsState.Added Or Me.RecordsState = UI.RecordsState.Modified Then
            Me.UpdateData(True)
        End If
        ' Length is used as a condition, so any non-empty customer ID counts as true.
        If Length(CurrentRow("IDCliente")) Then
            f.IDCliente = CurrentRow("IDCliente") & String.Empty
            f.DescCliente = CurrentRow("DescCliente") & String.Empty
            f.IDTarjeta = CurrentRow("IdTarjetaFidelizacion") & String.Empty
            f.IDAlbaran = CurrentRow("IDAlbaran")
            f.AbrirFormulario()
            ' Reloads the header after the points form closes.
            Me.Requery.InvokeOnClick()
        End If
    End Sub

    '************************************************************************
    '* Procedimiento:    btnCalcular_Click
    '************************************************************************
    Private Sub btnCalcular_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalcular.Click
        Dim Line As String
        ' Saves first, so the total shown and the amounts recalculated below come from the stored
        ' lines.
        UpdateData(True)
        If MStTPVInfo.OptionVisor Then
            Line = "TOTAL:" & Space(10)
            ' The label plus 10 spaces makes 16 columns, and the rounded total is right-aligned in
            ' the next 16. For example, 12.5 has length 4 and gets 12 leading spaces. Sixteen
            ' trailing spaces complete the text sent to the display.
            Line = Line & Space(16 - Length(System.Math.Round(CDbl(NtbImpTotalA.Text), 2))) & System.Math.Round(CDbl(NtbImpTotalA.Text), 2) & Space(16)
            TextoAVisor(Line)
        End If

        ActualizarImportes()
        ComprobarEstadoVentana()
    End Sub

    '************************************************************************
    '* Procedimiento:    btnCaja_Click
    '************************************************************************
    Private Sub btnCaja_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCaja.Click
        AbrirCajaPin5()
    End Sub

    '************************************************************************
    '* Procedimiento:    BtnDesplaFamilias_Click
    '* Descripción:      Controla que no se pueda desplazar hacia arriba mas allá de
    '*                   la primera fila con datos, ni hacia abajo mas que el limite visible.
    '************************************************************************
    Private Sub BtnDesplaFamilias_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDesplaFamiliaUp.Click, BtnDesplaFamiliaDown.Click
        Dim intvalor As Integer
        ' Both buttons share this handler and Tag holds the scroll step. Up is clamped only at
        ' Minimum and Down only at Maximum. For example, Value 30 with Tag -50 gives -20, which is
        ' at or below Minimum 0, so the result is 0.
        Select Case CStr(sender.Name)
            Case "BtnDesplaFamiliaUp"
                If (Me.FlowPnlFamilias.VerticalScroll.Value + CInt(sender.tag)) <= Me.FlowPnlFamilias.VerticalScroll.Minimum Then
                    intvalor = Me.FlowPnlFamilias.VerticalScroll.Minimum
                Else
                    intvalor = Me.FlowPnlFamilias.VerticalScroll.Value + CInt(sender.tag)
                End If
            Case "BtnDesplaFamiliaDown"
                If (Me.FlowPnlFamilias.VerticalScroll.Value + CInt(sender.tag)) >= Me.FlowPnlFamilias.VerticalScroll.Maximum Then
                    intvalor = Me.FlowPnlFamilias.VerticalScroll.Maximum
                Else
                    intvalor = Me.FlowPnlFamilias.VerticalScroll.Value + CInt(sender.tag)
                End If
        End Select
        ' If the sender matches neither name, intvalor stays 0 and the panel scrolls to 0.
        Me.FlowPnlFamilias.VerticalScroll.Value = intvalor
    End Sub

    '************************************************************************
    '* Procedimiento:    BtnDesplaArticulos_Click
    '* Descripción:      Controla que no se pueda desplazar hacia arriba mas allá de
    '*                   la primera fila con datos, ni hacia abajo mas que el limite visible.
    '************************************************************************
    Private Sub BtnDesplaArticulos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDesplaArticulosUp.Click, BtnDesplaArticulosDown.Click
        Dim intvalor As Integer
        ' Same clamping as the family panel, applied to the article panel. For example, Value 400
        ' with Tag 150 and Maximum 500 gives 550, so the result is 500.
        Select Case CStr(sender.Name)
            Case "BtnDesplaArticulosUp"
                If (Me.FlowPnlArticulos.VerticalScroll.Value + CInt(sender.tag)) <= Me.FlowPnlArticulos.VerticalScroll.Minimum Then
                    intvalor = Me.FlowPnlArticulos.VerticalScroll.Minimum
                Else
                    intvalor = Me.FlowPnlArticulos.VerticalScroll.Value + CInt(sender.tag)
                End If
            Case "BtnDesplaArticulosDown"
                If (Me.FlowPnlArticulos.VerticalScroll.Value + CInt(sender.tag)) >= Me.FlowPnlArticulos.VerticalScroll.Maximum Then
                    intvalor = Me.FlowPnlArticulos.VerticalScroll.Maximum
                Else
                    intvalor = Me.FlowPnlArticulos.VerticalScroll.Value + CInt(sender.tag)
                End If
        End Select
        Me.FlowPnlArticulos.VerticalScroll.Value = intvalor
    End Sub

    '************************************************************************
    '* Procedimiento:    BtnCantidad_Click
    '************************************************************************
    Private Sub BtnCantidad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCantidad.Click

        ' The entered number edits the current grid cell when a cell is being edited; otherwise it
        ' is kept for later use.
        Dim obj As New FrmSelCantidad
        Dim intColumn As Integer
        Dim intRow As Integer


        If obj.ShowDialog() = Windows.Forms.DialogResult.OK Then

            If MBlnEditandoGrid Then

                intColumn = GrdTPV.Col

                ' The served quantity changes only when the line has no lots assigned
                ' (NumLotesAsignados null or 0).
                If intColumn = GrdTPV.Columns("QServida").Index Then
                    If Nz(GrdTPV.GetValue("NumLotesAsignados"), 0) = 0 Then
                        ' Business rules get the new and the old value before the cell is set, so
                        ' dependent fields of the line are recalculated.
                        Me.GrdTPV.InvokeBusinessRules("QServida", obj.Cantidad, GrdTPV.GetValue("QServida"))
                        GrdTPV.SetValue("QServida", obj.Cantidad)
                    End If
                ElseIf intColumn = GrdTPV.Columns("Precio").Index Then
                    Me.GrdTPV.InvokeBusinessRules("Precio", obj.Cantidad, GrdTPV.GetValue("Precio"))
                    GrdTPV.SetValue("Precio", obj.Cantidad)
                ElseIf intColumn = GrdTPV.Columns("PVP").Index Then
                    Me.GrdTPV.InvokeBusinessRules("PVP", obj.Cantidad, GrdTPV.GetValue("PVP"))
                    GrdTPV.SetValue("PVP", obj.Cantidad)
                ElseIf intColumn = GrdTPV.Columns("Dto1").Index Then
                    Me.GrdTPV.InvokeBusinessRules("Dto1", obj.Cantidad, GrdTPV.GetValue("Dto1"))
                    GrdTPV.SetValue("Dto1", obj.Cantidad)
                End If

                ' Clears the editing flag, so the next quantity entered goes to MDblCantidad.
                MBlnEditandoGrid = False

                intRow = GrdTPV.Row
                intColumn = GrdTPV.Col

                ' Moving the selection off the row and the column and back makes the grid leave
                ' the edited cell and re-enter it before the amounts are refreshed.
                GrdTPV.Row = -1
                GrdTPV.Row = intRow
                GrdTPV.Col = 0
                GrdTPV.Col = intColumn

                ActualizarImportes()

            Else

                ' Stored in MDblCantidad when no cell is being edited.
                MDblCantidad = obj.Cantidad

            End If

        End If

    End Sub

    '************************************************************************
    '* Procedimiento:    BtnPapelera_Click
    '************************************************************************
    Private Sub BtnPapelera_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPapelera.Click
        ' Removes the selected line from the grid.
        GrdTPV.Delete()
    End Sub

    '************************************************************************
    '* Procedimiento:    BtnVolverFamilias_Click
    '************************************************************************
    Private Sub BtnVolverFamilias_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnVolverFamilias.Click
        ' Hides the article panel and brings the family panel back to the front.
        PnlArticulos.Visible = False
        PnlFamilias.Visible = True
        PnlFamilias.BringToFront()
    End Sub

    '************************************************************************
    '* Procedimiento:    ComprobarAlbaranAparcado
    '************************************************************************
    Private Sub ComprobarAlbaranAparcado()

        ' Un-parks a parked note by clearing the flag, saving and reloading; a note that is not
        ' parked is left untouched.
        If CurrentRow("Aparcado") Then

            CurrentRow("Aparcado") = False
            Me.UpdateData(True)
            Requery.InvokeOnClick()

        End If
    End Sub

    '************************************************************************
    '* Procedimiento:    GetContadorTPV
    '************************************************************************
    Private Sub GetContadorTPV(ByVal StrContador As String)
        Dim adr() As DataRow
        Dim dt As System.Data.DataTable


        ' A provisional counter overrides both the argument and MStrContTPV.
        If Length(mIDContadorProvisional) > 0 Then
            MStrContTPV = mIDContadorProvisional
            StrContador = mIDContadorProvisional
        End If

        If Length(StrContador) > 0 Then
            ' Loads the counters defined for the AlbaranVentaCabecera entity.
            dt = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf Cyrinex.Expertis.Business.General.Contador.CounterDt, GetType(AlbaranVentaCabecera).Name)
            ' Single quotes are doubled so an ID with an apostrophe still forms a valid Select
            ' filter.
            adr = dt.Select("IDContador = '" & StrContador.Replace("'", "''") & "'")
            If Not IsNothing(adr) AndAlso adr.Length > 0 Then
                CurrentRow("IDContador") = StrContador
                ' The note number takes the provisional value of the first matching counter; with
                ' no match the header is not changed.
                CurrentRow("NAlbaran") = adr(0).Item("ValorProvisional")
            End If
        End If

    End Sub

    '************************************************************************
    '* Procedimiento:    BtnConfiguracion_Click
    '************************************************************************
    Private Sub BtnConfiguracion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnConfiguracion.Click
        Dim Frm As New frmConfiguracion
        Dim col As System.Data.DataColumn

        ' Saves the header unless it is being deleted, so the dialog receives the stored values.
        If Not RecordsState = UI.RecordsState.Deleted Then Ok.InvokeOnClick()
        MStTPVInfo.DrCabecera = CurrentRow
        MStTPVInfo.OptionTicket = CurrentRow("Ticket")
        Frm.TPVInfo = MStTPVInfo

        If Frm.ShowDialog() = DialogResult.OK Then
            MStTPVInfo = Frm.TPVInfo

            For Each col In CurrentRow.Table.Columns
                ' Copies every column back from the dialog's header row by name, so that row must
                ' carry all of CurrentRow's columns.
                CurrentRow(col.ColumnName) = MStTPVInfo.DrCabecera(col.ColumnName)
            Next

            ' Reapplies the grid layout for the new settings.
            LoadFormatGridTPV()

            If Length(CurrentRow("IDCliente")) > 0 AndAlso Length(CurrentRow("IDTarifa")) > 0 Then
                ' Lines are repriced only when both a customer and a tariff are set.
                Call ActualizarTicket(CurrentRow("IDCliente") & String.Empty, CStr(CurrentRow("IDTarifa")))
            End If

            ' The article buttons are shown exactly when OptionButtons is set.
            FrmArticulos.Visible = IIf(MStTPVInfo.OptionButtons, True, False)
            PnlFamilias.Visible = True
            PnlFamilias.BringToFront()
            PnlArticulos.Visible = False

            If MStTPVInfo.OptionButtons Then
                LoadFamiliaArticulos()
            End If
            ' Binds the grid to the line table returned in the settings.
            GrdTPV.DataSource = MStTPVInfo.DtLineas
        End If

    End Sub
End Class
