' Lets the user set SII fields in bulk on a set of marked invoices, using a modal dialog.
' AbrirFormulario loads the SII code-list rows and splits them by list ID into the combo data
' sources, choosing received or issued lists by the purchase flag. It keeps the marked rows and
' shows the dialog. Each "Spd" check box switches its editor on or off and clears it when off. On
' accept, cmdAceptar_Click checks dates and coupon rules, then sends the distinct invoice IDs with
' every value and its switch flag to SIIControlEnvio.ActualizacionMasiva. Option Compare Text
' makes "=" and "<>" string comparisons in this file case-insensitive.
Option Compare Text

#If Not PDA Then


Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.SII
Imports Cyrinex.Expertis.Engine
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Business

Public Class frmActualizacionMasiva

    ''' <summary>
    ''' All code-list rows from SIIListaCodigosLinea, filtered in memory into each combo's source.
    ''' </summary>
    Protected mListaCodigos As DataTable
    ''' <summary>
    ''' Rows chosen by the caller; only their IDFactura and IDClaveTipoFactura columns are read
    ''' here.
    ''' </summary>
    Protected mdtMarcados As DataTable
    ''' <summary>
    ''' True for received (purchase) invoices, False for issued ones; it picks the code lists, which
    ''' controls are visible and whether the coupon rules apply.
    ''' </summary>
    Protected mCompra As Boolean

    ''' <summary>
    ''' Returns the dialog result. If the code list comes back Nothing, dtMarcados is never stored,
    ''' so Aceptar does nothing and only Cancelar leaves with a result.
    ''' </summary>
    Public Overridable Function AbrirFormulario(ByVal Compra As Boolean, ByVal dtMarcados As DataTable) As DialogResult

        mCompra = Compra
        mListaCodigos = (New SIIListaCodigosLinea).Filter()

        If Not mListaCodigos Is Nothing Then

            Dim IDLista As String = If(Compra, ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos.RegFacturasRecibidas), ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos.RegFacturasEmitidas))

            ' CopyToDataTable throws when no row matches, so each list needs at least one row. The
            ' same table is shared by all three special-regime combos.
            Dim dtlReg As DataTable = (From c In mListaCodigos Where Not c.IsNull("IDLista") AndAlso c("IDLista") = IDLista Select c).CopyToDataTable()
            Me.cboRegimenEspecial.DataSource = dtlReg
            Me.cboRegimenEspecial1.DataSource = dtlReg
            Me.cboRegimenEspecial2.DataSource = dtlReg

            'Tipo de Factura
            Dim IDListaTipoFactura As String = If(Compra, ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos.RegFacturasRecibidas.TipoFactura), ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos.RegFacturasEmitidas.TipoFactura))

            Dim dtlTip As DataTable = (From c In mListaCodigos Where Not c.IsNull("IDLista") AndAlso c("IDLista") = IDListaTipoFactura Select c).CopyToDataTable()
            Me.cboTipoFactura.DataSource = dtlTip

            'Tipo Doc.Ident
            Dim IDListaTipoDocIdent As String = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos.TipoIdentificacion)
            ' Rows with a null SIIValorEnum, or with SIIValorEnum equal to 5, are left out of the
            ' identification-type choices.
            Dim dtlTipDocIdent As DataTable = (From c In mListaCodigos Where Not c.IsNull("IDLista") AndAlso Not c.IsNull("SIIValorEnum") AndAlso c("IDLista") = IDListaTipoDocIdent AndAlso c("SIIValorEnum") <> 5 Select c).CopyToDataTable()
            Me.cboTipoDocIdentificativo.DataSource = dtlTipDocIdent

            ' Stored only after the combos are bound, inside the same null check.
            mdtMarcados = dtMarcados

            ' The accounting-registration date applies only to purchases. The third-party and
            ' coupon controls below apply only to sales.
            Me.chkFechaRegContableSpd.Visible = Compra
            Me.lblFechaRegContable.Visible = Compra
            Me.clbFechaRegContable.Visible = Compra

            Me.chkEmitidaPorTercerosSpd.Visible = Not Compra
            Me.chkEmitidaPorTerceros.Visible = Not Compra
            Me.chkCuponSpd.Visible = Not Compra
            Me.chkCupon.Visible = Not Compra
        End If

        Return Me.ShowDialog()

    End Function

    ''' <summary>
    ''' The switch's checked state sets whether the editor is enabled. Turning it off clears the
    ''' value, so no stale choice goes with an unswitched field. The handlers below follow the same
    ''' pattern.
    ''' </summary>
    Protected Overridable Sub chkRegEspecialSpd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRegEspecialSpd.CheckedChanged
        cboRegimenEspecial.Enabled = sender.Checked
        If Not cboRegimenEspecial.Enabled Then
            cboRegimenEspecial.Value = Nothing
        End If
    End Sub

    Protected Overridable Sub chkRegEspecial1Spd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRegEspecial1Spd.CheckedChanged
        cboRegimenEspecial1.Enabled = sender.Checked
        If Not cboRegimenEspecial1.Enabled Then
            cboRegimenEspecial1.Value = Nothing
        End If
    End Sub

    Protected Overridable Sub chkRegEspecial2Spd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRegEspecial2Spd.CheckedChanged
        cboRegimenEspecial2.Enabled = sender.Checked
        If Not cboRegimenEspecial2.Enabled Then
            cboRegimenEspecial2.Value = Nothing
        End If
    End Sub

    Protected Overridable Sub chkTipoDocIdentSpd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTipoDocIdentSpd.CheckedChanged
        cboTipoDocIdentificativo.Enabled = sender.Checked
        If Not cboTipoDocIdentificativo.Enabled Then
            cboTipoDocIdentificativo.Value = Nothing
        End If
    End Sub

    Protected Overridable Sub chkTipoFraSpd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTipoFraSpd.CheckedChanged
        cboTipoFactura.Enabled = sender.Checked
        If Not cboTipoFactura.Enabled Then
            cboTipoFactura.Value = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Check-box editors are reset to False instead of Nothing.
    ''' </summary>
    Protected Overridable Sub chkCensadoAEATSpd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCensadoAEATSpd.CheckedChanged
        chkCensadoAEAT.Enabled = sender.Checked
        If Not chkCensadoAEAT.Enabled Then
            chkCensadoAEAT.Checked = False
        End If
    End Sub

    Protected Overridable Sub chkFechaOperacionSpd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFechaOperacionSpd.CheckedChanged
        clbFechaOperacion.Enabled = sender.Checked
        If Not clbFechaOperacion.Enabled Then
            clbFechaOperacion.Value = Nothing
        End If
    End Sub

    Protected Overridable Sub chkFechaRegContableSpd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFechaRegContableSpd.CheckedChanged
        clbFechaRegContable.Enabled = sender.Checked
        If Not clbFechaRegContable.Enabled Then
            clbFechaRegContable.Value = Nothing
        End If
    End Sub

    Protected Overridable Sub chkEmitidaPorTercerosSpd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEmitidaPorTercerosSpd.CheckedChanged
        chkEmitidaPorTerceros.Enabled = sender.Checked
        If Not chkEmitidaPorTerceros.Enabled Then
            chkEmitidaPorTerceros.Checked = False
        End If
    End Sub

    Protected Overridable Sub chkCuponSpd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCuponSpd.CheckedChanged
        chkCupon.Enabled = sender.Checked
        If Not chkCupon.Enabled Then
            chkCupon.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Does nothing when there are no marked rows. The dialog then stays open, because DialogResult
    ''' is not set.
    ''' </summary>
    Protected Overridable Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click

        If Not mdtMarcados Is Nothing AndAlso mdtMarcados.Rows.Count > 0 Then

            ' Nz maps an empty date to MinValue, so a switched-on registration date with no value
            ' stops the update.
            If chkFechaRegContableSpd.Checked AndAlso Nz(clbFechaRegContable.Value, DateTime.MinValue) = DateTime.MinValue Then
                ExpertisApp.GenerateMessage("Debe indicar una Fecha de Registro Contable.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' Local copies, because the third sales branch below may override what the check boxes
            ' say.
            Dim bCupon As Boolean = chkCupon.Checked
            Dim bCuponSpd As Boolean = chkCuponSpd.Checked

            ' Coupon rules for sales. Rule 1: a chosen invoice type that does not allow coupons
            ' rejects a switched-on, checked coupon. Rule 2: with the type not switched, the
            ' marked rows' own types are checked. Rule 3: a switched type that does not allow
            ' coupons forces the coupon off.
            If Not mCompra Then
                ' Needs a non-empty type value. With the type switch on but the type empty,
                ' control falls through to the third branch.
                If chkTipoFraSpd.Checked AndAlso Length(cboTipoFactura.Value) > 0 AndAlso Me.chkCuponSpd.Checked AndAlso Me.chkCupon.Checked AndAlso Not General.PermiteFacturaCupon(String.Concat(Me.cboTipoFactura.Value, String.Empty)) Then
                    ExpertisApp.GenerateMessage("Las Facturas solo se pueden marcar como Cupón si tienen clave |.", MessageBoxButtons.OK, MessageBoxIcon.Information, SII_ETIQ_General.CLAVE_FACTURA_CUPON)
                    Exit Sub
                ElseIf (Not Me.chkTipoFraSpd.Checked AndAlso Me.chkCuponSpd.Checked AndAlso Me.chkCupon.Checked) Then
                    ' Matches marked rows whose IDClaveTipoFactura is null, OR rows that meet the
                    ' inner group built from the three coupon constants. Any match blocks the
                    ' update.
                    Dim fLstCupon As New Filter(FilterUnionOperator.Or)
                    fLstCupon.Add(New IsNullFilterItem("IDClaveTipoFactura", True))
                    Dim fLstCuponCond As New Filter
                    fLstCuponCond.Add("IDClaveTipoFactura", FilterOperator.Equal, SII_ETIQ_General.CLAVE_FACTURA_CUPON_R1, FilterType.String)
                    fLstCuponCond.Add("IDClaveTipoFactura", FilterOperator.Equal, SII_ETIQ_General.CLAVE_FACTURA_CUPON_R5, FilterType.String)
                    fLstCuponCond.Add("IDClaveTipoFactura", FilterOperator.Equal, SII_ETIQ_General.CLAVE_FACTURA_CUPON_F4, FilterType.String)
                    fLstCupon.Add(fLstCuponCond)
                    ' The filter is turned into an ADO expression so DataTable.Select can run it
                    ' on the in-memory rows.
                    Dim drFilTmp As DataRow() = mdtMarcados.Select(fLstCupon.Compose(New AdoFilterComposer()))
                    If drFilTmp.Length > 0 Then
                        ExpertisApp.GenerateMessage("Las Facturas solo se pueden marcar como Cupón si tienen clave |.", MessageBoxButtons.OK, MessageBoxIcon.Information, SII_ETIQ_General.CLAVE_FACTURA_CUPON)
                        Exit Sub
                    End If
                ElseIf Me.chkTipoFraSpd.Checked AndAlso Not General.PermiteFacturaCupon(String.Concat(Me.cboTipoFactura.Value, String.Empty)) Then
                    bCuponSpd = True
                    bCupon = False
                End If
            End If

            Me.Cursor = Cursors.WaitCursor
            ' CInt on each IDFactura, then Distinct, so several rows of one invoice update it
            ' once. For example, 7, 7, 9 gives {7, 9}.
            Dim lstFact As List(Of Integer) = mdtMarcados.AsEnumerable().Select(Function(c) CInt(c("IDFactura"))).Distinct().ToList()

            ' Each value goes with its switch flag. "& String.Empty" turns an empty combo into "",
            ' and empty dates arrive as MinValue.
            Dim dtosActMas As New SIIControlEnvio.DataActualizacionMasiva(lstFact.ToArray, mCompra, cboRegimenEspecial.Value & String.Empty, chkRegEspecialSpd.Checked, _
                                                                                cboRegimenEspecial1.Value & String.Empty, chkRegEspecial1Spd.Checked, _
                                                                                cboRegimenEspecial2.Value & String.Empty, chkRegEspecial2Spd.Checked, _
                                                                                cboTipoDocIdentificativo.Value & String.Empty, chkTipoDocIdentSpd.Checked, _
                                                                                cboTipoFactura.Value & String.Empty, chkTipoFraSpd.Checked, _
                                                                                CStr(False), False, chkCensadoAEAT.Checked, chkCensadoAEATSpd.Checked, _
                                                                                Nz(clbFechaOperacion.Value, DateTime.MinValue), chkFechaOperacionSpd.Checked, _
                                                                                Nz(clbFechaRegContable.Value, DateTime.MinValue), chkFechaRegContableSpd.Checked, _
                                                                                chkEmitidaPorTerceros.Checked, chkEmitidaPorTercerosSpd.Checked, bCupon, bCuponSpd)

            ' Runs the bulk update as a business task, with the collected data as its only
            ' argument.
            Engine.UI.ExpertisApp.ExecuteTask(Of SIIControlEnvio.DataActualizacionMasiva)(New Engine.BE.BusinessProcesses.Task(Of SIIControlEnvio.DataActualizacionMasiva)(AddressOf SIIControlEnvio.ActualizacionMasiva), dtosActMas)

            Me.Cursor = Cursors.Default

            ' Setting DialogResult closes the modal dialog, and ShowDialog in AbrirFormulario
            ' returns OK.
            Me.DialogResult = Windows.Forms.DialogResult.OK

        End If

    End Sub

    Protected Overridable Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click

        ' ShowDialog returns Cancel and nothing is updated.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

End Class

#End If
