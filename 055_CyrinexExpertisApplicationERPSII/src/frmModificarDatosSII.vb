' Lets the user review and edit the SII fields of one sales or purchase invoice header, then save
' them back. AbrirFormulario stores the circuit and invoice ID, chooses the entity and view from
' the circuit, filters on the ID and shows the dialog modally. OnLoad expects CurrentData to hold
' the invoice rows by then. The Load handler binds the controls, fills the combos and sets which
' controls can be edited. GrabarDatos copies the loaded row, overwrites it from the controls and
' sends the copy to Comunes.UpdateEntityDataTable; both the Accept button and the viewer button
' save through it. Option Compare Text makes the string comparisons in this file, including the
' IDLista matches in LoadCombos, case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.SII
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.GENERAL
Imports Cyrinex.Expertis.Engine.DAConstants
Imports Cyrinex.Expertis.Engine.UI.ClassBindings.BindingsFactory
Imports Cyrinex.Expertis.Business

Public Class frmModificarDatosSII
    Inherits Cyrinex.Expertis.Engine.UI.FormBase
    ''' <summary>
    ''' Set by AbrirFormulario before the form loads and read by every circuit-specific branch; a
    ''' value other than Venta or Compra matches no Case, so EntityName and ViewName stay unset.
    ''' </summary>
    Protected mCircuito As CircuitoFactura
    Protected mIDFactura As Integer

    ''' <summary>
    ''' Must be used to open the form, because it fills mCircuito, the entity, the view and the
    ''' filter before ShowDialog raises Load. The result is OK only after cmdAceptar saves
    ''' successfully.
    ''' </summary>
    Public Overridable Function AbrirFormulario(ByVal Circuito As CircuitoFactura, ByVal IDFactura As Integer) As DialogResult
        mCircuito = Circuito
        mIDFactura = IDFactura

        Select Case mCircuito
            Case CircuitoFactura.Venta
                EntityName = "FacturaVentaCabecera"
                ViewName = "vSIICIFacturasVenta"
            Case CircuitoFactura.Compra
                EntityName = "FacturaCompraCabecera"
                ViewName = "vSIICIFacturasCompra"
        End Select
        ' The rectified-invoice search looks in the same invoice entity as the invoice being
        ' edited.
        AdvIDFacturaRectificada.EntityName = EntityName

        ' The filter selects a single invoice, and the rest of the form reads and writes only
        ' Rows(0).
        FilterCriteria = New FilterItem("IDFactura", mIDFactura)

        Return ShowDialog()
    End Function

    ''' <summary>
    ''' Existing bindings are cleared first, so binding a control again does not raise a
    ''' duplicate-binding error. With no data, the control is disabled instead of bound.
    ''' </summary>
    Protected Overridable Sub AddBinding(ByVal control As Control, ByVal propertyName As String, ByVal dataMember As String)
        control.DataBindings.Clear()
        If IsNothing(CurrentData) Then
            control.Enabled = False
        Else
            control.DataBindings.Add(propertyName, CurrentData, dataMember)
        End If
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        ' With no matching rows, MyBase.OnLoad is skipped, so the Load event and
        ' frmModificarDatosSII_Load never run. Setting DialogResult on the modal dialog closes it
        ' with Cancel.
        If (CurrentData.Rows.Count = 0) Then
            ExpertisApp.GenerateMessage("La Factura seleccionada no cumple los requisitos para gestionarla para el SII.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.DialogResult = DialogResult.Cancel
        Else
            MyBase.OnLoad(e)
        End If
    End Sub

    ''' <summary>
    ''' The order matters: HabilitarControles runs last because it reads the check boxes that
    ''' SettingFormCircuito has just bound to the row.
    ''' </summary>
    Protected Overridable Sub frmModificarDatosSII_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DesignMode Then
            SettingForm()
            SettingFormCircuito()
            LoadCombos()
            LoadEnums()
            HabilitarControles()
        End If
    End Sub

    Protected Overridable Sub LoadCombos()
        ' All SII code-list lines are read once and then split in memory by IDLista, one list per
        ' combo.
        Dim dt As DataTable = (New SIIListaCodigosLinea()).Filter(New Filter)
        If Not dt Is Nothing Then
            Dim nm As String = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos.Periodicidad)
            ' CopyToDataTable throws when no line matches, so each list ID looked up here needs at
            ' least one line.
            Dim dtPeriodo As DataTable = (From c In dt Where Not c.IsNull("IDLista") AndAlso c("IDLista") = nm Select c).CopyToDataTable
            cboPeriodo.DataSource = dtPeriodo

            Dim nl As String
            ' Purchases take the lists for received invoices and sales take the lists for issued
            ' invoices; the same split applies to the invoice-type list below.
            If mCircuito = CircuitoFactura.Compra Then
                nl = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos.RegimenEspecialRecibidas)
            Else
                nl = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos.RegimenEspecialEmitidas)
            End If
            ' One filtered table feeds all three special-regime combos.
            Dim dtRegimen As DataTable = (From c In dt Where Not c.IsNull("IDLista") AndAlso c("IDLista") = nl Select c).CopyToDataTable
            cboRegimenEspecial.DataSource = dtRegimen
            cboRegimenEspecial1.DataSource = dtRegimen
            cboRegimenEspecial2.DataSource = dtRegimen

            Dim nn As String
            If mCircuito = CircuitoFactura.Compra Then
                nn = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos.TipoFacturaRecibida)
            Else
                nn = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String)(AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos.TipoFacturaEmitida)
            End If
            Dim dtTipoFactura As DataTable = (From c In dt Where Not c.IsNull("IDLista") AndAlso c("IDLista") = nn Select c).CopyToDataTable
            cboTipoFactura.DataSource = dtTipoFactura
        End If

        ' Filled outside the null check, so this combo gets its source even when the code-list
        ' table is Nothing.
        cboEntidadSucedida.DataSource = (New SIIEntidadSucedida).Filter()
    End Sub

    Protected Overridable Sub LoadEnums()
        cboTipoDocIdentificativo.DataSource = New EnumData("enumTipoDocIdent")
        cboTipoUltOperacion.DataSource = New EnumData("enumSIITipoOperacion")
        ' The EnumData is used as a DataView, and its RowFilter narrows the operation types
        ' offered in the combo.
        CType(cboTipoUltOperacion.DataSource, DataView).RowFilter = General.FiltroEnumeradoTipoOperacion(False)
        cboEstadoUltOperacion.DataSource = New EnumData("enumSIISituacion")
    End Sub

    Protected Overridable Sub SettingForm()
        General.FormatearEtiquetasResaltadas(chkEnviarSII)
    End Sub

    ''' <summary>
    ''' Common columns are bound first. The number and tax-ID text boxes are then bound per circuit:
    ''' NFactura and CIFCliente for sales, SuFactura and CIFProveedor for purchases. Sales highlight
    ''' the issue date, while purchases show and highlight the accounting-registration date.
    ''' </summary>
    Protected Overridable Sub SettingFormCircuito()
        AddBinding(txtEjercicio, "Text", "Ejercicio")
        AddBinding(cboPeriodo, "Value", "Periodo")
        AddBinding(chkDeclarada, "BindableValue", "Declarada")
        AddBinding(chkContabilizada, "BindableValue", "Contabilizado")
        AddBinding(cboTipoUltOperacion, "Value", "TipoOperacion")
        AddBinding(cboEstadoUltOperacion, "Value", "Situacion")
        AddBinding(chkEnviarSII, "BindableValue", "EnviarSII")
        AddBinding(cboTipoDocIdentificativo, "Value", "TipoDocIdentidad")
        AddBinding(chkCensadoAEAT, "BindableValue", "CensadoAEAT")
        AddBinding(txtRazonSocial, "Text", "RazonSocial")
        AddBinding(cbxFechaExpedicion, "BindableValue", "FechaExpedicionFacturaEmisor")
        AddBinding(cbxFechaOperacion, "BindableValue", "FechaOperacion")
        AddBinding(chkFechaDistintaFactura, "BindableValue", "FechaDeclaracionManual")
        AddBinding(cbxFechaParaDeclaracion, "BindableValue", "FechaParaDeclaracion")
        AddBinding(cboTipoFactura, "Value", "IDClaveTipoFactura")
        AddBinding(AdvIDFacturaRectificada, "Value", "IDFacturaRectificada")
        AddBinding(chkSustitutiva, "BindableValue", "Sustitutiva")
        AddBinding(cboRegimenEspecial, "Value", "IDClaveRegimenEspecial")
        AddBinding(cboRegimenEspecial1, "Value", "IDClaveRegimenEspecial1")
        AddBinding(cboRegimenEspecial2, "Value", "IDClaveRegimenEspecial2")
        AddBinding(cboEntidadSucedida, "Value", "NifEntidad")

        Select Case mCircuito
            Case CircuitoFactura.Venta
                lblFechaRegContable.Visible = False
                cbxFechaRegContable.Visible = False
                chkEmitidaPorTerceros.Visible = True
                chkEmitidaPorTercerosDN.Visible = True
                chkCupon.Visible = True
                chkDevolucionIvaViajeros.Visible = True

                General.FormatearFondosResaltados(lblFechaExpedicion)
                General.FormatearEtiquetasResaltadas(cbxFechaExpedicion)

                AddBinding(txtNumFactura, "Text", "NFactura")
                AddBinding(txtCIF, "Text", "CIFCliente")
                AddBinding(chkEmitidaPorTerceros, "BindableValue", "EmitidaPorTerceros")
                AddBinding(chkEmitidaPorTercerosDN, "BindableValue", "EmitidaPorTercerosDN")
                AddBinding(chkCupon, "BindableValue", "Cupon")
                AddBinding(chkDevolucionIvaViajeros, "BindableValue", "DevolucionIvaViajeros")
            Case CircuitoFactura.Compra
                lblFechaRegContable.Visible = True
                cbxFechaRegContable.Visible = True
                chkEmitidaPorTerceros.Visible = False
                chkEmitidaPorTercerosDN.Visible = False
                chkCupon.Visible = False
                chkDevolucionIvaViajeros.Visible = False

                General.FormatearFondosResaltados(lblFechaRegContable)
                General.FormatearEtiquetasResaltadas(cbxFechaRegContable)

                AddBinding(txtNumFactura, "Text", "SuFactura")
                AddBinding(txtCIF, "Text", "CIFProveedor")
                AddBinding(cbxFechaRegContable, "BindableValue", "FechaRegContable")
        End Select

    End Sub

    ''' <summary>
    ''' The dialog closes with OK only when GrabarDatos returns True; a failed validation leaves it
    ''' open for correction.
    ''' </summary>
    Protected Overridable Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        If (CurrentData IsNot Nothing AndAlso CurrentData.Rows.Count > 0) Then
            If (GrabarDatos()) Then
                Me.DialogResult = DialogResult.OK
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes go to a copy, so CurrentData's row keeps its state, and the copy is named after the
    ''' entity before it is passed for update. Columns not assigned below, such as Periodo or
    ''' Declarada, keep the values the copied row had, including edits their bindings had already
    ''' pushed. Returns False when there is no row or the coupon check fails, and in both cases
    ''' nothing is sent.
    ''' </summary>
    Protected Overridable Function GrabarDatos() As Boolean
        If (CurrentData IsNot Nothing AndAlso CurrentData.Rows.Count > 0) Then
            Dim dtFacturaCabecera As DataTable = CurrentData.Copy
            dtFacturaCabecera.TableName = EntityName

            dtFacturaCabecera.Rows(0)("EnviarSII") = chkEnviarSII.Checked
            ' An empty selection leaves the copied document type untouched instead of clearing it.
            If Length(cboTipoDocIdentificativo.Value) > 0 Then dtFacturaCabecera.Rows(0)("TipoDocIdentidad") = cboTipoDocIdentificativo.Value
            dtFacturaCabecera.Rows(0)("CensadoAEAT") = chkCensadoAEAT.Checked
            dtFacturaCabecera.Rows(0)("RazonSocial") = txtRazonSocial.Text
            dtFacturaCabecera.Rows(0)("FechaExpedicionFacturaEmisor") = cbxFechaExpedicion.Value
            dtFacturaCabecera.Rows(0)("FechaOperacion") = cbxFechaOperacion.Value
            dtFacturaCabecera.Rows(0)("FechaDeclaracionManual") = chkFechaDistintaFactura.Checked
            dtFacturaCabecera.Rows(0)("FechaParaDeclaracion") = cbxFechaParaDeclaracion.Value
            dtFacturaCabecera.Rows(0)("IDClaveTipoFactura") = cboTipoFactura.Value
            dtFacturaCabecera.Rows(0)("IDFacturaRectificada") = AdvIDFacturaRectificada.Value
            dtFacturaCabecera.Rows(0)("Sustitutiva") = chkSustitutiva.Checked
            dtFacturaCabecera.Rows(0)("IDClaveRegimenEspecial") = cboRegimenEspecial.Value
            dtFacturaCabecera.Rows(0)("IDClaveRegimenEspecial1") = cboRegimenEspecial1.Value
            dtFacturaCabecera.Rows(0)("IDClaveRegimenEspecial2") = cboRegimenEspecial2.Value
            dtFacturaCabecera.Rows(0)("NifEntidad") = cboEntidadSucedida.Value

            Select Case mCircuito
                Case CircuitoFactura.Venta
                    ' Appending String.Empty turns a Nothing value into "" before the check. On
                    ' failure the method returns before any sales column is written or the update
                    ' runs, and the extra argument supplies the key shown in the message.
                    If (chkCupon.Checked AndAlso Not General.PermiteFacturaCupon(cboTipoFactura.Value & String.Empty)) Then
                        ExpertisApp.GenerateMessage("Las Facturas solo se pueden marcar como Cupón si tienen clave |.", MessageBoxButtons.OK, MessageBoxIcon.Information, SII_ETIQ_General.CLAVE_FACTURA_CUPON)
                        Return False
                    Else
                        dtFacturaCabecera.Rows(0)("CIFCliente") = txtCIF.Text
                        dtFacturaCabecera.Rows(0)("EmitidaPorTerceros") = chkEmitidaPorTerceros.Checked
                        dtFacturaCabecera.Rows(0)("EmitidaPorTercerosDN") = chkEmitidaPorTercerosDN.Checked
                        dtFacturaCabecera.Rows(0)("Cupon") = chkCupon.Checked
                        dtFacturaCabecera.Rows(0)("DevolucionIvaViajeros") = chkDevolucionIvaViajeros.Checked
                    End If
                Case CircuitoFactura.Compra
                    dtFacturaCabecera.Rows(0)("CIFProveedor") = txtCIF.Text
                    dtFacturaCabecera.Rows(0)("FechaRegContable") = cbxFechaRegContable.Value
            End Select

            ' True is returned once this call comes back; if it throws, the exception leaves the
            ' method before a result is returned.
            ExpertisApp.ExecuteTask(Of DataTable)(AddressOf Comunes.UpdateEntityDataTable, dtFacturaCabecera)

            Return True
        Else
            Return False
        End If
    End Function

    Protected Overridable Sub cmdCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        ' An OK result that is already set is kept, so closing after a save does not turn it into
        ' Cancel.
        If (Not (Me.DialogResult = DialogResult.OK)) Then
            Me.DialogResult = DialogResult.Cancel
        End If
        Me.Close()
    End Sub

    Protected Overridable Sub chkFechaDistintaFactura_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFechaDistintaFactura.CheckedChanged
        HabilitarControles()
    End Sub

    Protected Overridable Sub chkDeclarada_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDeclarada.CheckedChanged
        HabilitarControles()
    End Sub

    ''' <summary>
    ''' A declared invoice locks nearly all of its SII data, while Contabilizada affects only the
    ''' two declaration-date controls. For example, with Declarada False, Contabilizada True and the
    ''' manual-date box ticked, both date controls are disabled and every other field stays enabled.
    ''' chkEnviarSII is not touched here.
    ''' </summary>
    Protected Overridable Sub HabilitarControles()
        Dim Declarada As Boolean = chkDeclarada.Checked
        Dim Contabilizada As Boolean = chkContabilizada.Checked
        cbxFechaParaDeclaracion.Enabled = Not Declarada AndAlso Not Contabilizada AndAlso chkFechaDistintaFactura.Checked
        chkFechaDistintaFactura.Enabled = Not (Declarada Or Contabilizada)

        cboTipoDocIdentificativo.Enabled = Not Declarada
        txtCIF.Enabled = Not Declarada
        chkCensadoAEAT.Enabled = Not Declarada
        txtRazonSocial.Enabled = Not Declarada
        cbxFechaRegContable.Enabled = Not Declarada
        cbxFechaOperacion.Enabled = Not Declarada
        cboTipoFactura.Enabled = Not Declarada
        cboRegimenEspecial.Enabled = Not Declarada
        cboRegimenEspecial1.Enabled = Not Declarada
        cboRegimenEspecial2.Enabled = Not Declarada
        cboEntidadSucedida.Enabled = Not Declarada
        chkEmitidaPorTerceros.Enabled = Not Declarada
        chkEmitidaPorTercerosDN.Enabled = Not Declarada
        chkCupon.Enabled = Not Declarada
        AdvIDFacturaRectificada.Enabled = Not Declarada
        chkSustitutiva.Enabled = Not Declarada
    End Sub

    Protected Overridable Sub chkContabilizada_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkContabilizada.CheckedChanged
        HabilitarControles()
    End Sub

    Protected Overridable Sub cmdVisor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdVisor.Click
        ' The invoice is saved first so the viewer builds its data from the stored values. The
        ' service follows the circuit, and the checked radio button chooses the register, modify
        ' or delete view; with none checked nothing is shown.
        If GrabarDatos() Then
            ' Marks the loaded row unchanged, since its values have just been sent through the
            ' copy.
            CurrentData.Rows(0).AcceptChanges()
            Dim nIDFactura As Integer = CurrentData.Rows(0)("IDFactura")
            Dim Servicio As enumSIIServicios
            Select Case mCircuito
                Case CircuitoFactura.Compra
                    Servicio = enumSIIServicios.SuministroInformacion_Recibidas
                Case CircuitoFactura.Venta
                    Servicio = enumSIIServicios.SuministroInformacion_Emitidas
            End Select
            If rbtAlta.Checked Then
                General.VisualizarDatosAlta(nIDFactura, Servicio)
            ElseIf rbtModificacion.Checked Then
                General.VisualizarDatosModificacion(nIDFactura, Servicio)
            ElseIf rbtBaja.Checked Then
                General.VisualizarDatosBaja(nIDFactura, Servicio)
            End If
        End If
        ' Runs whether or not the save succeeded, reloading the form's data from its source.
        RetrieveData()
    End Sub

    Protected Overridable Sub AdvIDFacturaRectificada_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvIDFacturaRectificada.SetPredefinedFilter
        ' Leaves the invoice being edited out of the search results, so it cannot be picked as its
        ' own rectified invoice.
        e.Filter.Add("IDFactura", FilterOperator.NotEqual, CurrentData.Rows(0)("IDFactura"))
    End Sub
End Class
