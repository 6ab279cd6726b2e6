' Handles part of the sales invoice form's UI events. It shows or hides dependent checkboxes,
' reloads grid defaults when payment terms change, and blocks line commits or deletions that fail
' validation. It also builds search filters for rectified invoices and mandates, and opens cheque
' or card dialogs for the selected due-date row. The handlers share CurrentRow and the
' mblnNavigating and mblnValidatingClte flags. Option Compare Text makes string comparisons with =
' and <> case-insensitive, which affects the client comparison in ValidarCambioCliente.
Option Compare Text
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Constantes
Imports Cyrinex.Expertis.Business.FacturaCompra
Imports Cyrinex.Expertis.Business.FacturaVenta
Imports Cyrinex.Expertis.Business.Entregas
Imports Cyrinex.Expertis.Business.Pedido
Imports Cyrinex.Expertis.Business.Albaran
Imports Cyrinex.Expertis.Business.Vencimientos
Imports Cyrinex.Expertis.Business.Cobros
Imports Cyrinex.Expertis.Business.Pagos
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Application.ERP
Imports System.ComponentModel
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Business.Usuario
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.GD
Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.EMCS
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Bodega
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Business.Empresa
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Application.ERP.FactElecCorreo
Imports System.Resources
Imports Cyrinex.Expertis.Business.RegistroConsumosIVA

Partial Public Class MntoFacturaVenta
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region "Declaraciones"

    ''' <summary>
    ''' Shown only while ChkEnviar349 is checked, and the Validating handlers below reject having it
    ''' checked together with ChkSectorServicios.
    ''' </summary>
    Public WithEvents ChkOpeTriangular As Cyrinex.Expertis.Engine.UI.CheckBox
    ''' <summary>
    ''' Each selection handler further down clears the other search box's text, so picking one of
    ''' these two empties the other.
    ''' </summary>
    Public WithEvents advIDOperario As Cyrinex.Expertis.Engine.UI.AdvSearch
    Public WithEvents advIDProveedor As Cyrinex.Expertis.Engine.UI.AdvSearch

    ''' <summary>
    ''' Signature for PDF generation and sending over a DataTable, with column names for key, mail,
    ''' invoice and electronic invoice; it differs from the XML delegate only by the report alias.
    ''' </summary>
    Protected Delegate Sub GenerarFirmarEnviarFacturaPDF(ByVal DtDatos As DataTable, ByVal StrCampoPrimaryKey As String, ByVal StrCampoMail As String, ByVal StrCampoFactura As String, ByVal StrCampoFacturaElec As String, ByVal IntOpcion As Integer, ByVal AliasInforme As String)
    Protected Delegate Sub GenerarFirmarEnviarFacturaXML(ByVal DtDatos As DataTable, ByVal StrCampoPrimaryKey As String, ByVal StrCampoMail As String, ByVal StrCampoFactura As String, ByVal StrCampoFacturaElec As String, ByVal IntOpcion As Integer)
#End Region

    Private Sub ChkEnviar349_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkEnviar349.CheckedChanged
        ' Hiding the two checkboxes does not change their Checked values, so a hidden checkbox can
        ' still hold True.
        Me.ChkSectorServicios.Visible = Me.ChkEnviar349.Checked
        Me.ChkOpeTriangular.Visible = Me.ChkEnviar349.Checked
    End Sub


    Private Sub fwiCondPago_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiCondPago.Validated
        ' Reloads the grid's default values so that new lines take up the newly chosen payment
        ' terms.
        Me.LoadGridDefaultValues()
    End Sub

    Private Sub fwiFormaPago_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiFormaPago.Validated
        ' Same reload as for the payment terms, triggered by the payment method.
        Me.LoadGridDefaultValues()

    End Sub
    Private Sub jngLineaFactura_UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles jngLineaFactura.UpdatingRecord
        ' validamos todos los controles cuando estemos en la grid de Lineas de Factura
        ' actualizando un registro, de esta manera si perdemos el foco cerrando asi la edicion
        ' el sistema validara todos los controles de la ventana en vez de solo el de la Grid
        e.Cancel = Not ValidarDatos(False)
    End Sub
#Region "Rellenar Datos"

    Protected Overridable Sub AdvFtaRectificada_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvFtaRectificada.SetPredefinedFilter
        ' The Or union matches invoices whose IDCliente or IDClienteInicial equals the current
        ' client; this group is then added to whatever is already in e.Filter.
        Dim f As Filter = New Filter(FilterUnionOperator.Or)
        f.Add(New StringFilterItem("IDCliente", FilterOperator.Equal, Me.CurrentRow("IDCliente")))
        f.Add(New StringFilterItem("IDClienteInicial", FilterOperator.Equal, Me.CurrentRow("IDCliente")))
        e.Filter.Add(f)
    End Sub

#End Region

#Region "Datos Maestros"

    ''' <summary>
    ''' Comprueba si se ha de realizar cambios debidos al cambio de cliente
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ValidarCambioCliente()
        ' Skipped when the row has no client yet or when mblnValidatingClte is set.
        If Length(Me.CurrentRow("IDCliente")) > 0 AndAlso Not mblnValidatingClte Then

            ' Appending String.Empty turns Nothing into an empty string so the comparison works on
            ' blank values. Because comparison is case-insensitive, "c001" against "C001" counts
            ' as unchanged and shows no warning. Existing lines are never altered here, the user
            ' is only told.
            If Me.AdvIDCliente.Value & String.Empty <> Me.CurrentRow("IDCliente") & String.Empty AndAlso Me.jngLineaFactura.RowCount > 0 Then
                ExpertisApp.GenerateMessage("La modificación del cliente no afectará a la información de las líneas")
            End If
        End If
    End Sub

    Protected Overridable Sub advIDCliente_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles AdvIDCliente.Validating
        ValidarCambioCliente()
    End Sub
#End Region

#Region "Vencimiento Manual"

    Private Sub chkVencimientoManual_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkVencimientoManual.Validated
        ' Runs the check on manual VAT after the manual due-date flag changes.
        ComprobarIVAVencManual()
    End Sub


#End Region

#Region "Eventos de Registro"

    Private Sub MntoFacturaVenta_RecordDeleting(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordDeleting
        ' Si la factura está contabilizada no se puede borrar
        If Me.Contabilizado Then
            ExpertisApp.GenerateMessage("No se puede eliminar la factura, está contabilizada.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Cancel stops the delete after the message has been shown.
            e.Cancel = True
        End If

    End Sub
    Private Sub fwiRetencionManual_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not IsNothing(CurrentRow) Then
            Me.EstadoRetencion()

        End If
    End Sub

    Private Sub ChkOpeTriangular_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' For example, checking both boxes and leaving this one shows the message and keeps focus
        ' here; its twin handler on ChkSectorServicios applies the same rule from the other side.
        If Me.ChkOpeTriangular.Checked AndAlso Me.ChkSectorServicios.Checked Then
            ExpertisApp.GenerateMessage("La Factura es una operación de servicios. No puede ser a su vez una operación triangular.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
        End If
    End Sub


    Private Sub ChkSectorServicios_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ChkSectorServicios.Validating
        If Me.ChkOpeTriangular.Checked AndAlso Me.ChkSectorServicios.Checked Then
            ExpertisApp.GenerateMessage("La Factura es una operación triangular, no puede ser de servicios.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
        End If
    End Sub

#End Region

    Private Sub advIDProveedor_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs)
        Me.advIDOperario.Text = String.Empty
    End Sub

    Private Sub advIDOperario_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs)
        Me.advIDProveedor.Text = String.Empty
    End Sub

#Region " Informacion cheque "

    Private Sub MntoFacturaVenta_Navigating(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatingEventArgs) Handles Me.Navigating
        ' Only sets the flag before moving to another record; other code reads it.
        mblnNavigating = True
    End Sub

    Private Sub AccionGestionCheque()
        Dim frmInfCheque As New frmAddInformacionCheque
        ' With a cheque already on the due date, the dialog opens that cheque. Otherwise the
        ' IDCobros array grows by one and the current IDCobro is stored in the new last slot: from
        ' 0 entries to 1, the value goes into index 0. ReDim Preserve keeps any earlier entries.
        If Cyrinex.Expertis.Engine.Length(jngVencimientos.Value("IDCheque")) > 0 Then
            frmInfCheque.IDCheque = jngVencimientos.Value("IDCheque")
            ' SoloLectura is True whenever the row's Contabilizado value differs from
            ' enumContabilizado.Contabilizado.
            frmInfCheque.SoloLectura = (jngVencimientos.Value("Contabilizado") <> enumContabilizado.Contabilizado)
        Else
            frmInfCheque.SoloLectura = (jngVencimientos.Value("Contabilizado") <> enumContabilizado.Contabilizado)
            ReDim Preserve frmInfCheque.IDCobros(frmInfCheque.IDCobros.Length)
            frmInfCheque.IDCobros(frmInfCheque.IDCobros.Length - 1) = CInt(jngVencimientos.Value("IDCobro"))
        End If
        frmInfCheque.ShowDialog()
    End Sub

#End Region

#Region "Información Tarjeta"

    Private Sub AccionGestionTarjeta()
        Dim frmInfTarjeta As New frmAddInformacionTarjeta
        ' Same flow as AccionGestionCheque, using IDTarjeta and the card dialog.
        If Cyrinex.Expertis.Engine.Length(jngVencimientos.Value("IDTarjeta")) > 0 Then
            frmInfTarjeta.IDTarjeta = jngVencimientos.Value("IDTarjeta")
            frmInfTarjeta.SoloLectura = (jngVencimientos.Value("Contabilizado") <> enumContabilizado.Contabilizado)
        Else
            frmInfTarjeta.SoloLectura = (jngVencimientos.Value("Contabilizado") <> enumContabilizado.Contabilizado)
            ReDim Preserve frmInfTarjeta.IDCobros(frmInfTarjeta.IDCobros.Length)
            frmInfTarjeta.IDCobros(frmInfTarjeta.IDCobros.Length - 1) = CInt(jngVencimientos.Value("IDCobro"))
        End If
        frmInfTarjeta.ShowDialog()
    End Sub
#End Region

#Region "Moneda"

    Protected Overridable Function HabilitarControlesMoneda() As Boolean
        ' Nz treats a null flag as False. blnAux is True only when both VencimientosManuales and
        ' IVAManual are False. The currency and exchange-rate controls are therefore enabled only
        ' when at least one manual flag is set: with IVAManual True and VencimientosManuales
        ' False, blnAux is False and all three controls are enabled.
        Dim blnAux As Boolean = IIf(Not CBool(Nz(Me.CurrentRow("VencimientosManuales"), False)) _
            AndAlso Not CBool(Nz(Me.CurrentRow("IVAManual"), False)), True, False)
        Me.fwiIdMoneda.Enabled = Not blnAux
        Me.fwiCambioA.Enabled = Not blnAux
        Me.fwiCambioB.Enabled = Not blnAux
    End Function

#End Region

#Region "Mandato"
    Private Sub advMandato_SetPredefinedFilter(sender As Object, e As AdvSearchFilterEventArgs)
        Dim blnAux As Boolean
        ' The bank and client filters are added only when those fields have a value; without them,
        ' mandates of any bank or client pass.
        blnAux = Length(Me.fwiIdClteBanco.Value) > 0
        If blnAux Then
            e.Filter.Add(New NumberFilterItem("IDClienteBanco", Me.fwiIdClteBanco.Value))
        End If

        blnAux = Length(Me.AdvIDCliente.Value) > 0
        If blnAux Then
            e.Filter.Add(New StringFilterItem("IDCliente", Me.AdvIDCliente.Value))
        End If

        ' Always restricts the search to mandates that are not expired and have Estado 1.
        e.Filter.Add(New BooleanFilterItem("Caducado", False))
        e.Filter.Add(New NumberFilterItem("Estado", 1))

        ' A NoRowsFilterItem is added when there is no payment method, or when its selected row
        ' has CobroRemesable False or null. When a payment method value is set but SelectedRow is
        ' Nothing, no NoRowsFilterItem is added.
        blnAux = Length(Me.fwiFormaPago.Value) = 0 OrElse (Not Me.fwiFormaPago.SelectedRow Is Nothing AndAlso Not Nz(Me.fwiFormaPago.SelectedRow("CobroRemesable"), False))
        If blnAux Then
            e.Filter.Add(New NoRowsFilterItem)
        End If
    End Sub
#End Region

End Class
