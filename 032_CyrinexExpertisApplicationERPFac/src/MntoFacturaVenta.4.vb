' Supports the sales-invoice maintenance form. It opens related forms for the current line or
' invoice: article maintenance, cost allocation, allocation detail and document printing. It also
' decides which header fields are locked and whether the manual VAT-base and due-date grids can be
' edited, based on the accounting state, the VAT declaration and the electronic-invoice state of
' CurrentRow. The lock routines call ComprobarIVAVencManual last, so the manual-grid rules are
' applied after the bulk lock. Option Compare Text makes string comparisons here case-insensitive,
' including the tab-key Select Case.
Option Compare Text

Imports System.ComponentModel
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Application.ERP.Rentabilidad

Partial Public Class MntoFacturaVenta : Inherits SimpleMnto

    ''' <summary>
    ''' Closing any open instance first means the article form always reopens filtered on the
    ''' article of the currently selected invoice line.
    ''' </summary>
    Protected Overridable Sub CargarMantenimientoArticulo()
        If ExpertisApp.IsFormOpen(cnMNTO_ARTICULO) Then ExpertisApp.CloseForm(cnMNTO_ARTICULO)
        ExpertisApp.OpenForm(cnMNTO_ARTICULO, New FilterItem("IDArticulo", FilterOperator.Equal, Me.jngLineaFactura.GetValue("IDArticulo")), Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Opens the "INMCAB" form with no filter, so it does not depend on the current invoice or
    ''' line.
    ''' </summary>
    Private Sub CargarInmueble()
        ExpertisApp.OpenForm("INMCAB", Nothing, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Does nothing when the selected line has no IDLineaFactura. Otherwise it looks for existing
    ''' allocation entries in vPartidaFacturaVenta whose IDOrigen is that line. If any exist, it
    ''' shows their detail. If none exist, it starts a new allocation for a one-element list holding
    ''' just this line.
    ''' </summary>
    Private Sub AccionImputacionLinea()
        If Length(Me.jngLineaFactura.Value("IDLineaFactura")) > 0 Then
            Dim lstIDLineas As New List(Of Object)
            lstIDLineas.Add(Me.jngLineaFactura.Value("IDLineaFactura"))
            Dim origen As PartidaOrigen = PartidaOrigen.FacturaVenta
            Dim de As New DataEngine
            Dim dtPartidas As DataTable = de.Filter("vPartidaFacturaVenta", New FilterItem("IDOrigen", FilterOperator.Equal, Me.jngLineaFactura.Value("IDLineaFactura")), Nothing, Nothing, False, False)
            If dtPartidas.Rows.Count > 0 Then
                AccionDetalleImputacion()
            Else
                Dim frm As New frmRepartoRentabilidad
                frm.AbrirReparto(lstIDLineas, origen)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Passes the DataRow behind the selected line grid row to the detail form. IDCliente is set
    ''' only when a header row exists. Concatenating String.Empty turns a DBNull customer into an
    ''' empty string.
    ''' </summary>
    Private Sub AccionDetalleImputacion()
        Dim frm As frmDetalleReparto
        Dim origen As PartidaOrigen = PartidaOrigen.FacturaVenta
        frm = New frmDetalleReparto
        If Not CurrentRow Is Nothing Then frm.IDCliente = CurrentRow("IDCliente") & String.Empty
        frm.AbrirDetalle(Me.jngLineaFactura.GetRow().DataRow.Row, origen)
    End Sub

    ''' <summary>
    ''' Builds the allocation list from every row of the DataTable bound to the line grid, not only
    ''' from highlighted rows. The cast assumes the grid is bound to a DataTable. With zero records,
    ''' it only shows the information message.
    ''' </summary>
    Private Sub AccionImputacion()
        If Me.jngLineaFactura.RecordCount > 0 Then
            Dim lstIDLineas As New List(Of Object)
            Dim dt As DataTable = CType(Me.jngLineaFactura.DataSource, DataTable)
            For Each dr As DataRow In dt.Rows
                lstIDLineas.Add(dr("IDLineaFactura"))
            Next
            Dim origen As PartidaOrigen = PartidaOrigen.FacturaVenta
            Dim frm As New frmRepartoRentabilidad
            frm.AbrirReparto(lstIDLineas, origen)
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar los registros a imputar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Needs a current header row, because NFactura and IDFactura are read without a null check.
    ''' The dialog is modal and is disposed as soon as it closes.
    ''' </summary>
    Private Sub AccionImprimirDocumentacion()
        Dim frm As New FrmImprimirDocs
        frm.IDProgram = Me.ProgramInfo.ProgramID
        frm.NFactura = CurrentRow("NFactura")
        frm.IDFactura = CurrentRow("IDFactura")
        frm.ShowDialog()
        frm.Dispose()
    End Sub

#Region " Contabilizado "
    ''' <summary>
    ''' The getter returns False when there is no data, and True for any estado other than
    ''' No_Contabilizado. The setter does not write estado. It only shows the blue stamp, passes the
    ''' panel and the control list to BloquearInformacion with the flag, and makes the customer box
    ''' read-only.
    ''' </summary>
    Public Property Contabilizado() As Boolean
        Get
            If IsNothing(CurrentData) OrElse CurrentData.Rows.Count = 0 Then Return False
            Return (Me.CurrentRow("estado") <> enumContabilizado.No_Contabilizado)
        End Get
        Set(ByVal value As Boolean)
            Me.LblSelloContabilizado.Visible = value
            Me.LblSelloContabilizado.ForeColor = Color.Blue
            CommonMembers.BloquearInformacion(Me.MainPanel, value, Me.fwiNFactura, Me.fwiEstado, Me.fwiCIF, Me.fwiRazonSocial, Me.fwiDir, Me.fwiTel, Me.fwiCodPostal, Me.fwiPoblacion, Me.fwiFax, Me.fwiProvincia, Me.FwiIdPais, Me.fwiTextoFactura, Me.chkEnviar347, Me.ChkEnviar349, Me.ChkSectorServicios, Me.ChkOpeTriangular, Me.chkEDI, Me.chkGeneradoFichero, Me.txtDescAseguradora, Me.chbEnviadaEntidadAseguradora1, Me.FwiIDContador, Me.fwiTotalBaseImp, Me.fwiTotalIva, Me.fwiTotal, Me.fwiDescMonedaA, Me.fwiDescMonedaB, Me.fwiImpRetencion, Me.fwiBaseRetencion, Me.fwiImpLinMon, Me.fwiImpLineasNormales, Me.fwiImpLineasEspeciales, Me.fwiBaseImpMon, Me.fwiIVA, Me.fwiImpREMon, Me.fwiImpRecFinan, Me.fwiImpTotal, Me.fwiImpRetencionAux, Me.fwiImpTotalConRetencion, Me.fwiClienteIni, Me.fwiIDEjercicio, Me.fwiAñoDeclaracion, Me.fwiNDeclaracion, Me.fwiImpLineasNormalesA, Me.fwiImpLineasEspecialesA, Me.fwiImpLineasA, Me.fwiBaseImpA, Me.fwiImpIVAA, Me.fwiImpReA, Me.fwiImpRecFinanA, Me.fwiImpTotalA, Me.fwiRetencionA, Me.fwiImpLineasNormalesB, Me.fwiImpLineasEspecialesB, Me.fwiImpLineasB, Me.fwiBaseImpB, Me.fwiImpIVAB, Me.fwiImpReB, Me.fwiImpRecFinanB, Me.fwiImpTotalB, Me.fwiImpRetencionB, Me.fwiMonedaA, Me.fwiMonedaB, Me.fwiDescMoneda, Me.fwiImpRetencion, Me.fwiImpRecFinan, Me.TxtDirecCorreo, Me.jngConceptos, Me.txtNumeroCopias, Me.AdvIDCliente)
            Me.AdvIDCliente.ReadOnly = value
            ' Runs after the bulk lock, so the manual VAT and due-date checkboxes and grids get
            ' their own enablement back from the row state.
            Me.ComprobarIVAVencManual()
        End Set
    End Property

    ''' <summary>
    ''' The stamp label takes the enum description before any override. When MBlnExpContabilidad is
    ''' False, only fwiEstado is replaced with "Validada" or "Pendiente de Validar". The stamp is
    ''' shown only for accounted invoices, and both other branches hide it.
    ''' </summary>
    Private Sub MostrarEstadoContabilizacion()
        Me.fwiEstado.Text = CommonMembers.RecuperarDescripcionEnumerado("enumContabilizado", CInt(CurrentRow("Estado")))
        Me.LblSelloContabilizado.Text = fwiEstado.Text
        If Not Me.MBlnExpContabilidad Then
            If CurrentRow("Estado") <> enumContabilizado.No_Contabilizado Then
                Me.fwiEstado.Text = "Validada"
            Else
                Me.fwiEstado.Text = "Pendiente de Validar"
            End If
        End If

        If CurrentRow("Estado") <> enumContabilizado.No_Contabilizado Then
            Me.LblSelloContabilizado.Visible = True
        ElseIf Me.chkVencimientoManual.Checked OrElse Me.chkIVAManual.Checked Then
            Me.LblSelloContabilizado.Visible = False
        Else
            Me.LblSelloContabilizado.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Uses the same control list and customer lock as the Contabilizado setter, but driven by the
    ''' declared flag instead of the accounting state.
    ''' </summary>
    Public Sub ComprobarDeclarado(ByVal BlnDeclarado As Boolean)
        CommonMembers.BloquearInformacion(Me.MainPanel, BlnDeclarado, Me.fwiNFactura, Me.fwiEstado, Me.fwiCIF, Me.fwiRazonSocial, Me.fwiDir, Me.fwiTel, Me.fwiCodPostal, Me.fwiPoblacion, Me.fwiFax, Me.fwiProvincia, Me.FwiIdPais, Me.fwiTextoFactura, Me.chkEnviar347, Me.ChkEnviar349, Me.ChkSectorServicios, Me.ChkOpeTriangular, Me.chkEDI, Me.chkGeneradoFichero, Me.txtDescAseguradora, Me.chbEnviadaEntidadAseguradora1, Me.FwiIDContador, Me.fwiTotalBaseImp, Me.fwiTotalIva, Me.fwiTotal, Me.fwiDescMonedaA, Me.fwiDescMonedaB, Me.fwiImpRetencion, Me.fwiBaseRetencion, Me.fwiImpLinMon, Me.fwiImpLineasNormales, Me.fwiImpLineasEspeciales, Me.fwiBaseImpMon, Me.fwiIVA, Me.fwiImpREMon, Me.fwiImpRecFinan, Me.fwiImpTotal, Me.fwiImpRetencionAux, Me.fwiImpTotalConRetencion, Me.fwiClienteIni, Me.fwiIDEjercicio, Me.fwiAñoDeclaracion, Me.fwiNDeclaracion, Me.fwiImpLineasNormalesA, Me.fwiImpLineasEspecialesA, Me.fwiImpLineasA, Me.fwiBaseImpA, Me.fwiImpIVAA, Me.fwiImpReA, Me.fwiImpRecFinanA, Me.fwiImpTotalA, Me.fwiRetencionA, Me.fwiImpLineasNormalesB, Me.fwiImpLineasEspecialesB, Me.fwiImpLineasB, Me.fwiBaseImpB, Me.fwiImpIVAB, Me.fwiImpReB, Me.fwiImpRecFinanB, Me.fwiImpTotalB, Me.fwiImpRetencionB, Me.fwiMonedaA, Me.fwiMonedaB, Me.fwiDescMoneda, Me.fwiImpRetencion, Me.fwiImpRecFinan, Me.TxtDirecCorreo, Me.jngConceptos, Me.txtNumeroCopias, Me.AdvIDCliente)
        Me.AdvIDCliente.ReadOnly = BlnDeclarado
        Me.ComprobarIVAVencManual()
    End Sub
    ''' <summary>
    ''' Locks only for invoices that are not accounted and lack a full VAT declaration (year or
    ''' number empty). The operation key must also be set and be neither of the two excluded keys.
    ''' Unlike the other lock routines, its list omits AdvIDCliente and it does not re-run
    ''' ComprobarIVAVencManual.
    ''' </summary>
    Public Sub ComprobarFacturaElectronica(ByVal ExisteFactura As Boolean)

        If Not Me.Contabilizado Then
            If Length(CurrentRow("AñoDeclaracionIva")) = 0 OrElse Length(CurrentRow("NDeclaracionIva")) = 0 Then
                If Length(Me.cbxClaveOperacion.Value) > 0 Then
                    If cbxClaveOperacion.Value <> ClaveOperacion.Factura_rectificadora_art_80_Cinco_LIVA AndAlso cbxClaveOperacion.Value <> ClaveOperacion.Llevadas_a_cabo_por_empresarios_no_establecidos Then
                        CommonMembers.BloquearInformacion(Me.MainPanel, ExisteFactura, Me.fwiNFactura, Me.fwiEstado, Me.fwiCIF, Me.fwiRazonSocial, Me.fwiDir, Me.fwiTel, Me.fwiCodPostal, Me.fwiPoblacion, Me.fwiFax, Me.fwiProvincia, Me.FwiIdPais, Me.fwiTextoFactura, Me.chkEnviar347, Me.ChkEnviar349, Me.ChkSectorServicios, Me.ChkOpeTriangular, Me.chkEDI, Me.chkGeneradoFichero, Me.txtDescAseguradora, Me.chbEnviadaEntidadAseguradora1, Me.FwiIDContador, Me.fwiTotalBaseImp, Me.fwiTotalIva, Me.fwiTotal, Me.fwiDescMonedaA, Me.fwiDescMonedaB, Me.fwiImpRetencion, Me.fwiBaseRetencion, Me.fwiImpLinMon, Me.fwiImpLineasNormales, Me.fwiImpLineasEspeciales, Me.fwiBaseImpMon, Me.fwiIVA, Me.fwiImpREMon, Me.fwiImpRecFinan, Me.fwiImpTotal, Me.fwiImpRetencionAux, Me.fwiImpTotalConRetencion, Me.fwiClienteIni, Me.fwiIDEjercicio, Me.fwiAñoDeclaracion, Me.fwiNDeclaracion, Me.fwiImpLineasNormalesA, Me.fwiImpLineasEspecialesA, Me.fwiImpLineasA, Me.fwiBaseImpA, Me.fwiImpIVAA, Me.fwiImpReA, Me.fwiImpRecFinanA, Me.fwiImpTotalA, Me.fwiRetencionA, Me.fwiImpLineasNormalesB, Me.fwiImpLineasEspecialesB, Me.fwiImpLineasB, Me.fwiBaseImpB, Me.fwiImpIVAB, Me.fwiImpReB, Me.fwiImpRecFinanB, Me.fwiImpTotalB, Me.fwiImpRetencionB, Me.fwiMonedaA, Me.fwiMonedaB, Me.fwiDescMoneda, Me.fwiImpRetencion, Me.fwiImpRecFinan, Me.TxtDirecCorreo, Me.jngConceptos, Me.txtNumeroCopias)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Exits when there is no current row. The VAT and due-date checkboxes are enabled only for an
    ''' unaccounted invoice without both declaration year and number. Example: unaccounted with both
    ''' filled gives disabled checkboxes, so both grids become read-only even if checked.
    ''' </summary>
    Public Sub ComprobarIVAVencManual()
        If CurrentRow Is Nothing Then Exit Sub

        If CurrentRow("Estado") = enumContabilizado.No_Contabilizado Then
            If Length(CurrentRow("AñoDeclaracionIva")) > 0 AndAlso Length(CurrentRow("NDeclaracionIva")) > 0 Then
                Me.chkIVAManual.Enabled = False
            Else
                Me.chkIVAManual.Enabled = True
            End If
        Else
            Me.chkIVAManual.Enabled = False
        End If

        ' The grid is editable only when the checkbox is both enabled and checked. A checked but
        ' disabled box still leaves the VAT bases read-only.
        If chkIVAManual.Enabled AndAlso chkIVAManual.Checked Then
            jngBaseImponible.AllowAddNew = InheritableBoolean.True
            jngBaseImponible.AllowEdit = InheritableBoolean.True
            jngBaseImponible.AllowDelete = InheritableBoolean.True
        Else
            jngBaseImponible.AllowAddNew = InheritableBoolean.False
            jngBaseImponible.AllowEdit = InheritableBoolean.False
            jngBaseImponible.AllowDelete = InheritableBoolean.False
        End If

        If CurrentRow("Estado") = enumContabilizado.No_Contabilizado Then
            If Length(CurrentRow("AñoDeclaracionIva")) > 0 AndAlso Length(CurrentRow("NDeclaracionIva")) > 0 Then
                Me.chkVencimientoManual.Enabled = False
            Else
                Me.chkVencimientoManual.Enabled = True
            End If
        Else
            Me.chkVencimientoManual.Enabled = False
        End If

        If chkVencimientoManual.Enabled AndAlso chkVencimientoManual.Checked Then
            jngVencimientos.AllowAddNew = InheritableBoolean.True
            jngVencimientos.AllowEdit = InheritableBoolean.True
            jngVencimientos.AllowDelete = InheritableBoolean.True

            ' While due dates are edited by hand, the payment method is chosen per due date in the
            ' grid, so the header payment-method field is disabled.
            jngVencimientos.Columns("IDFormaPago").ButtonStyle = ButtonStyle.DropDown
            Me.fwiFormaPago.Enabled = False
        Else
            jngVencimientos.AllowAddNew = InheritableBoolean.False
            jngVencimientos.AllowEdit = InheritableBoolean.False
            jngVencimientos.AllowDelete = InheritableBoolean.False

            jngVencimientos.Columns("IDFormaPago").ButtonStyle = ButtonStyle.NoButton
            ' A checked but disabled box (for example, on an accounted invoice) keeps the header
            ' payment method disabled as well. Only an unchecked box re-enables it.
            If Me.chkVencimientoManual.Checked Then
                Me.fwiFormaPago.Enabled = False
            Else
                Me.fwiFormaPago.Enabled = True
            End If

        End If

        ' Applied last, so the currency controls reflect the final enabled state.
        HabilitarControlesMoneda()
    End Sub

#End Region

#Region "validacion del recargo financiero con el descuento de pronto pago en las facturas de venta"
    ''' <summary>
    ''' Setting e.Cancel keeps focus on the field until the conflict is removed. Example: a
    ''' surcharge of 2 with an early-payment discount of 3 is rejected. Using And instead of AndAlso
    ''' means all four comparisons are evaluated.
    ''' </summary>
    Private Sub fwiRecFinan_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles fwiRecFinan.Validating
        If (Me.fwiRecFinan.Value <> 0) _
       And (Me.fwiRecFinan.Value <> Nothing) _
       And (Me.fwiDtoProntoPago.Value <> 0) _
       And (Me.fwiDtoProntoPago.Value <> Nothing) Then
            ExpertisApp.GenerateMessage("No se puede tener descuento pronto pago y recargo financiero a la vez.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Repeats the surcharge/discount conflict check from the discount side, so the rule holds
    ''' whichever field is left last.
    ''' </summary>
    Private Sub fwiDtoProntoPago_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles fwiDtoProntoPago.Validating


        If (Me.fwiRecFinan.Value <> 0) _
       And (Me.fwiRecFinan.Value <> Nothing) _
       And (Me.fwiDtoProntoPago.Value <> 0) _
       And (Me.fwiDtoProntoPago.Value <> Nothing) Then
            ExpertisApp.GenerateMessage("No se puede tener descuento pronto pago y recargo financiero a la vez.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Cancel = True

        End If

        ' This check is independent of the first, so a value such as 120 combined with a surcharge
        ' raises both warnings.
        If Me.fwiDtoProntoPago.Value > 100 Then
            ExpertisApp.GenerateMessage("El Descuentro introducido no puede ser superior a 100%.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Cancel = True

        End If
    End Sub
#End Region

    ''' <summary>
    ''' Recalculates only when the relevant tab is clicked. The key match is case-insensitive under
    ''' Option Compare Text.
    ''' </summary>
    Private Sub TabFacturas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabFacturas.Click

        Select Case Me.TabFacturas.SelectedTab.Key

            Case "Vencimientos"
                Me.ComprobarIVAVencManual()

            Case "Totales"
                ' Total net of withholding is the total minus the auxiliary withholding, for
                ' example 1210 − 150 = 1060. The line breakdown is then refreshed.
                Me.fwiImpTotalConRetencion.Value = Me.fwiImpTotal.Value - Me.fwiImpRetencionAux.Value
                Me.DesglosarImporteLineas()
        End Select


    End Sub

    ''' <summary>
    ''' Does nothing without a current row. Each label appears only when its stored file path is
    ''' non-empty. The PDF text says "Enviada" only when a mail address for the PDF is also stored.
    ''' </summary>
    Private Sub ComprobarFacturasElectronicas()

        If Not Me.CurrentRow Is Nothing Then
            Me.LbLFactPDFGenerado.Visible = IIf(Length(Me.CurrentRow("DirecFacturaPDF")) > 0, True, False)

            If Length(Me.CurrentRow("DirecCorreoPDF")) > 0 Then
                Me.LbLFactPDFGenerado.Text = "Factura en PDF Generada y Enviada"
            Else
                Me.LbLFactPDFGenerado.Text = "Factura en PDF Generada"
            End If

            Me.LbLFactXMLGenerado.Visible = IIf(Length(Me.CurrentRow("DirecFacturaXML")) > 0, True, False)
        End If

    End Sub
    ''' <summary>
    ''' Asks FacturaVentaCabecera.FVEnviadaSII, through ExecuteTask, for the current IDFactura. It
    ''' keeps the answer in mblnEnviadaSII for other members and shows the SII stamp to match. It
    ''' needs a current row.
    ''' </summary>
    Protected Overridable Sub ComprobarEnviadaSII()
        Me.mblnEnviadaSII = ExpertisApp.ExecuteTask(Of Integer, Boolean)(AddressOf FacturaVentaCabecera.FVEnviadaSII, CInt(CurrentRow("IDFactura")))
        Me.lblSelloSII.Visible = mblnEnviadaSII
    End Sub

End Class
