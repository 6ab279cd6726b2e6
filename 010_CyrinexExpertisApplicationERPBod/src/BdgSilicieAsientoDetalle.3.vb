' Shows and edits one detail entry, bound either directly to its own CurrentData or, when a parent
' form is set, to that parent form. NavigateForm refreshes the bindings through BindingCabecera
' and then calls HabilitarControles. The parent form's update, navigation and cancel events all
' route through NavigateForm, so the control follows the parent's current record. GoToRecord loads
' an existing entry, and GetAsientoNuevo starts a new one. Both set mSYNOLOR, mIDModelo and the
' model classification first, and the Ok and Cancel command states mark whether an edit is
' pending. Option Compare Text makes string comparisons with = and Like in this file
' case-insensitive.
Option Compare Text

Imports Microsoft.VisualBasic.CompilerServices
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.BodegaModelos.enumBdgClasificacionModelo
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI

Partial Public Class BdgSilicieAsientoDetalle
    Inherits System.Windows.Forms.UserControl

#Region " Declaraciones "

    ''' <summary>
    ''' Raised only after a deletion has been written, so the host can reload what it shows.
    ''' </summary>
    Public Event RefrescarFormulario As RefrescarFormularioEventHandler

    ''' <summary>
    ''' Takes no arguments, so handlers must requery their own data to refresh.
    ''' </summary>
    Public Delegate Sub RefrescarFormularioEventHandler()

#End Region

#Region " Inicializaciones "

    ''' <summary>
    ''' Runs in one of two modes, and is skipped in the designer. Without a parent form, every call
    ''' rebinds each control to CurrentData, because AddBinding clears the old binding first. With a
    ''' parent form, the bindings are made once, guarded by mMakeBinding.
    ''' </summary>
    Public Overridable Sub BindingCabecera()
        If Not DesignMode Then
            If mFormularioPadre Is Nothing Then
                AddBinding(txtNifEstablecimiento, "Text", "NIFEs")
                AddBinding(txtSynolorEstablecimiento, "Text", "SYNOLOREs")
                AddBinding(advIDModelo, "Text", "IDModelo")
                AddBinding(txtNumeroReferenciaInterno, "Text", "NumRefInterno")
                AddBinding(txtNumeroAsientoPrevio, "Text", "NumAsientoPrevio")

                AddBinding(clbFechaMovimiento, "BindableValue", "FechaMovimiento")
                AddBinding(clbFechaRegistroContable, "BindableValue", "FechaRegistroContable")
                AddBinding(cboTipoMovimiento, "Value", "TipoMovimiento")
                AddBinding(cboDiferenciaMenos, "Value", "DifMenos")
                AddBinding(cboRegimen, "Value", "Regimen")

                AddBinding(cboTipoOperacion, "Value", "TipTransformacion")
                AddBinding(txtNumeroOperacion, "Text", "NumOpTransformacion")
                AddBinding(txtDescripcionUnidadFabricacion, "Text", "UniFabProcDesc")
                AddBinding(txtCodigoUnidadFabricacion, "Text", "UniFabProcCod")

                AddBinding(cboTipoJustificante, "Value", "TipoJustificante")
                AddBinding(txtNumeroJustificante, "Text", "NumJustificante")

                AddBinding(cboTipoDocumentoIdentificativo, "Value", "OD_TipDocumentoIdent")
                AddBinding(txtRazonSocial, "Text", "OD_RazonSocial")
                AddBinding(txtNumeroDocumentoIdentificativo, "Text", "OD_NUMDocumentoIdent")
                AddBinding(txtNumeroSeed, "Text", "OD_SYNOLOR_SEED")

                AddBinding(cboRepercusionTipoDocumentoIdentificativo, "Value", "REP_TipDocumentoIdent")
                AddBinding(txtRepercusionNumeroDocumentoIdentificativo, "Text", "REP_NUMDocumentoIdent")
                AddBinding(txtRepercusionRazonSocial, "Text", "REP_RazonSocial")

                AddBinding(advArticulo, "Text", "IdArticulo")
                AddBinding(TxtEpigrafe1, "Text", "Epigrafe")
                AddBinding(AdvCodigoEpigrafe1, "Text", "CodigoEpigrafe")
                AddBinding(advCodigoNC, "Text", "CodigoNC")
                AddBinding(cboClave1, "Value", "ClaveProducto")
                AddBinding(ntbCantidad1, "Value", "Cantidad")
                AddBinding(cboUnidadMedida1, "Value", "UnidadMedida")
                AddBinding(txtDescripcionProducto1, "Text", "DescripcionProducto")
                AddBinding(txtReferenciaProducto1, "Text", "RefProducto")

                AddBinding(ntbDensidad1, "Value", "Densidad")
                AddBinding(ntbGradoAlcoholico1, "Value", "GradoAlcoholico")
                AddBinding(ntbCantidadAlcoholPuro1, "Value", "CantidadAbsoluta")
                AddBinding(ntbPorcentajeExtracto1, "Value", "ExtractoPorcentaje")
                AddBinding(ntbKgExtracto1, "Value", "ExtractoKg")
                AddBinding(ntbGradoPlatoMedio1, "Value", "GradoPlatoMedio")
                AddBinding(ntbGradoAcetico1, "Value", "GradoAcetico")
                ' Both envase combos read and write the same TipoEnvase column, so a value chosen
                ' in one is the value the other shows after the bindings refresh.
                AddBinding(cboTipoEnvaseALC, "Value", "TipoEnvase")
                AddBinding(cboTipoEnvaseALCTAB, "Value", "TipoEnvase")
                AddBinding(ntbCapacidadEnvase1, "Value", "CapacidadEnvase")
                AddBinding(ntbNumeroEnvases1, "Value", "NumeroEnvases")

                AddBinding(txtObservaciones, "Text", "Observaciones")
            Else
                ' mMakeBinding becomes True after the first pass, so later calls skip this branch
                ' and the parent bindings are not added again.
                If Not mMakeBinding Then
                    ' The parent form itself is the data source. The fourth argument, True, turns
                    ' on formatting, so values are converted between the column type and the
                    ' control property.
                    mFormularioPadre.TryDataBinding(txtNifEstablecimiento, New System.Windows.Forms.Binding("Text", mFormularioPadre, "NIFEs", True))
                    mFormularioPadre.TryDataBinding(txtSynolorEstablecimiento, New System.Windows.Forms.Binding("Text", mFormularioPadre, "SYNOLOREs", True))
                    mFormularioPadre.TryDataBinding(advIDModelo, New System.Windows.Forms.Binding("Text", mFormularioPadre, "IDModelo", True))
                    mFormularioPadre.TryDataBinding(txtNumeroReferenciaInterno, New System.Windows.Forms.Binding("Text", mFormularioPadre, "NumRefInterno", True))
                    mFormularioPadre.TryDataBinding(txtNumeroAsientoPrevio, New System.Windows.Forms.Binding("Text", mFormularioPadre, "NumAsientoPrevio", True))

                    mFormularioPadre.TryDataBinding(clbFechaMovimiento, New System.Windows.Forms.Binding("BindableValue", mFormularioPadre, "FechaMovimiento", True))
                    mFormularioPadre.TryDataBinding(clbFechaRegistroContable, New System.Windows.Forms.Binding("BindableValue", mFormularioPadre, "FechaRegistroContable", True))
                    mFormularioPadre.TryDataBinding(cboTipoMovimiento, New System.Windows.Forms.Binding("Value", mFormularioPadre, "TipoMovimiento", True))
                    mFormularioPadre.TryDataBinding(cboDiferenciaMenos, New System.Windows.Forms.Binding("Value", mFormularioPadre, "DifMenos", True))
                    mFormularioPadre.TryDataBinding(cboRegimen, New System.Windows.Forms.Binding("Value", mFormularioPadre, "Regimen", True))

                    mFormularioPadre.TryDataBinding(cboTipoOperacion, New System.Windows.Forms.Binding("Value", mFormularioPadre, "TipTransformacion", True))
                    mFormularioPadre.TryDataBinding(txtNumeroOperacion, New System.Windows.Forms.Binding("Text", mFormularioPadre, "NumOpTransformacion", True))
                    mFormularioPadre.TryDataBinding(txtDescripcionUnidadFabricacion, New System.Windows.Forms.Binding("Text", mFormularioPadre, "UniFabProcDesc", True))
                    mFormularioPadre.TryDataBinding(txtCodigoUnidadFabricacion, New System.Windows.Forms.Binding("Text", mFormularioPadre, "UniFabProcCod", True))

                    mFormularioPadre.TryDataBinding(cboTipoJustificante, New System.Windows.Forms.Binding("Value", mFormularioPadre, "TipoJustificante", True))
                    mFormularioPadre.TryDataBinding(txtNumeroJustificante, New System.Windows.Forms.Binding("Text", mFormularioPadre, "NumJustificante", True))

                    mFormularioPadre.TryDataBinding(cboTipoDocumentoIdentificativo, New System.Windows.Forms.Binding("Value", mFormularioPadre, "OD_TipDocumentoIdent", True))
                    mFormularioPadre.TryDataBinding(txtRazonSocial, New System.Windows.Forms.Binding("Text", mFormularioPadre, "OD_RazonSocial", True))
                    mFormularioPadre.TryDataBinding(txtNumeroDocumentoIdentificativo, New System.Windows.Forms.Binding("Text", mFormularioPadre, "OD_NUMDocumentoIdent", True))
                    mFormularioPadre.TryDataBinding(txtNumeroSeed, New System.Windows.Forms.Binding("Text", mFormularioPadre, "OD_SYNOLOR_SEED", True))

                    mFormularioPadre.TryDataBinding(cboRepercusionTipoDocumentoIdentificativo, New System.Windows.Forms.Binding("Value", mFormularioPadre, "REP_TipDocumentoIdent", True))
                    mFormularioPadre.TryDataBinding(txtRepercusionNumeroDocumentoIdentificativo, New System.Windows.Forms.Binding("Text", mFormularioPadre, "REP_NUMDocumentoIdent", True))
                    mFormularioPadre.TryDataBinding(txtRepercusionRazonSocial, New System.Windows.Forms.Binding("Text", mFormularioPadre, "REP_RazonSocial", True))

                    mFormularioPadre.TryDataBinding(advArticulo, New System.Windows.Forms.Binding("Text", mFormularioPadre, "IdArticulo", True))
                    mFormularioPadre.TryDataBinding(TxtEpigrafe1, New System.Windows.Forms.Binding("Text", mFormularioPadre, "Epigrafe", True))
                    mFormularioPadre.TryDataBinding(AdvCodigoEpigrafe1, New System.Windows.Forms.Binding("Text", mFormularioPadre, "CodigoEpigrafe", True))
                    mFormularioPadre.TryDataBinding(cboClave1, New System.Windows.Forms.Binding("Value", mFormularioPadre, "ClaveProducto", True))
                    mFormularioPadre.TryDataBinding(advCodigoNC, New System.Windows.Forms.Binding("Text", mFormularioPadre, "CodigoNC", True))
                    mFormularioPadre.TryDataBinding(ntbDensidad1, New System.Windows.Forms.Binding("Value", mFormularioPadre, "Densidad", True))
                    mFormularioPadre.TryDataBinding(txtDescripcionProducto1, New System.Windows.Forms.Binding("Text", mFormularioPadre, "DescripcionProducto", True))
                    mFormularioPadre.TryDataBinding(txtReferenciaProducto1, New System.Windows.Forms.Binding("Text", mFormularioPadre, "RefProducto", True))
                    mFormularioPadre.TryDataBinding(cboUnidadMedida1, New System.Windows.Forms.Binding("Value", mFormularioPadre, "UnidadMedida", True))
                    mFormularioPadre.TryDataBinding(ntbCantidad1, New System.Windows.Forms.Binding("Value", mFormularioPadre, "Cantidad", True))

                    mFormularioPadre.TryDataBinding(ntbGradoAlcoholico1, New System.Windows.Forms.Binding("Value", mFormularioPadre, "GradoAlcoholico", True))
                    mFormularioPadre.TryDataBinding(ntbCantidadAlcoholPuro1, New System.Windows.Forms.Binding("Value", mFormularioPadre, "CantidadAbsoluta", True))
                    mFormularioPadre.TryDataBinding(ntbPorcentajeExtracto1, New System.Windows.Forms.Binding("Value", mFormularioPadre, "ExtractoPorcentaje", True))
                    mFormularioPadre.TryDataBinding(ntbKgExtracto1, New System.Windows.Forms.Binding("Value", mFormularioPadre, "ExtractoKg", True))
                    mFormularioPadre.TryDataBinding(ntbGradoPlatoMedio1, New System.Windows.Forms.Binding("Value", mFormularioPadre, "GradoPlatoMedio", True))
                    mFormularioPadre.TryDataBinding(cboTipoEnvaseALC, New System.Windows.Forms.Binding("Value", mFormularioPadre, "TipoEnvase", True))
                    mFormularioPadre.TryDataBinding(cboTipoEnvaseALCTAB, New System.Windows.Forms.Binding("Value", mFormularioPadre, "TipoEnvase", True))
                    mFormularioPadre.TryDataBinding(ntbCapacidadEnvase1, New System.Windows.Forms.Binding("Value", mFormularioPadre, "CapacidadEnvase", True))
                    mFormularioPadre.TryDataBinding(ntbNumeroEnvases1, New System.Windows.Forms.Binding("Value", mFormularioPadre, "NumeroEnvases", True))
                    mFormularioPadre.TryDataBinding(ntbGradoAcetico1, New System.Windows.Forms.Binding("Value", mFormularioPadre, "GradoAcetico", True))

                    mFormularioPadre.TryDataBinding(txtObservaciones, New System.Windows.Forms.Binding("Text", mFormularioPadre, "Observaciones", True))
                    mMakeBinding = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears the existing bindings before adding one, because WinForms throws if the same property
    ''' is bound twice. When CurrentData is Nothing, the control is left unbound and disabled; this
    ''' method only disables and never sets Enabled back to True.
    ''' </summary>
    Protected Overridable Sub AddBinding(ByVal control As System.Windows.Forms.Control, ByVal propertyName As String, ByVal dataMember As String)
        control.DataBindings.Clear()
        If CurrentData Is Nothing Then
            control.Enabled = False
        Else
            control.DataBindings.Add(propertyName, CurrentData, dataMember)
        End If
    End Sub

    ''' <summary>
    ''' Bindings are refreshed before HabilitarControles runs, so the enable logic sees the controls
    ''' already bound to the current record.
    ''' </summary>
    Protected Overridable Sub NavigateForm()
        BindingCabecera()
        HabilitarControles()
    End Sub

    ''' <summary>
    ''' Looks up the model by primary key mIDModelo and takes IDClasificacionModelo from the first
    ''' row. mIDModelo must be set beforehand, and an empty result makes Rows(0) throw.
    ''' </summary>
    Protected Overridable Sub SetIDClasificacionModelo()
        Dim mdlModelo As New Cyrinex.Expertis.Business.BodegaModelos.BdgModelo
        Dim dtModelo As DataTable = mdlModelo.SelOnPrimaryKey(mIDModelo)
        mIDClasificacionModelo = dtModelo.Rows(0).Item("IDClasificacionModelo")
    End Sub

    ''' <summary>
    ''' At design time this does nothing. At run time the toolbar starts disabled and the code lists
    ''' are loaded before any record is shown.
    ''' </summary>
    Protected Overridable Sub BdgSilicieAsientoDetalle_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DesignMode Then
            HabilitarBotonesToolbar(False)
            LoadListasCodigos()
        End If
    End Sub

    ''' <summary>
    ''' mRegistroGuardado is True only while the parent reports RecordsState.Saved. Every other
    ''' state counts as unsaved.
    ''' </summary>
    Protected Overridable Sub mFormularioPadre_RecordStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles mFormularioPadre.RecordStateChanged
        mRegistroGuardado = (mFormularioPadre.RecordsState = RecordsState.Saved)
    End Sub

    ''' <summary>
    ''' Each of the parent's record events re-runs NavigateForm, so bindings and enablement track
    ''' the parent's current row.
    ''' </summary>
    Protected Overridable Sub Form_RecordUpdated(ByVal sender As Object, ByVal e As EventArgs) Handles mFormularioPadre.RecordUpdated
        NavigateForm()
    End Sub

    ''' <summary>
    ''' Navigation in the parent changes the current record, so the bindings and enabled state are
    ''' refreshed.
    ''' </summary>
    Protected Overridable Sub Form_Navigated(ByVal sender As Object, ByVal e As NavigatedEventArgs) Handles mFormularioPadre.Navigated
        NavigateForm()
    End Sub

    ''' <summary>
    ''' After a cancel, the parent's row reverts, and NavigateForm reflects the restored values.
    ''' </summary>
    Protected Overridable Sub mFormularioPadre_RecordCanceled(ByVal sender As Object, ByVal e As System.EventArgs) Handles mFormularioPadre.RecordCanceled
        NavigateForm()
    End Sub

    ''' <summary>
    ''' An enabled Ok or Cancel command is taken to mean there is a pending edit. On Yes the entry
    ''' is saved first, and on No the edit is abandoned by disabling the toolbar. The entry is then
    ''' reloaded from the view, filtered by IDAsiento.
    ''' </summary>
    Public Overridable Sub GoToRecord(ByVal idAsiento As Guid)
        If (UiCommandManager1.Commands("Ok").Enabled = Janus.Windows.UI.InheritableBoolean.True) OrElse (UiCommandManager1.Commands("Cancel").Enabled = Janus.Windows.UI.InheritableBoolean.True) Then
            If ExpertisApp.GenerateMessage("Hay datos que no han sido guardados. ¿Desea guardarlos?", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                ' When saving fails, the method returns before loading, so the toolbar stays
                ' enabled and the current edit is kept.
                If Not GuardarDatos() Then Return
            End If
            HabilitarBotonesToolbar(False)
        End If

        ' Set before the lookup, so the flag is True even when the entry turns out not to exist.
        Me.mRegistroGuardado = True
        Dim dtAsientosDetalle As DataTable = New DataEngine().Filter("vBdgCtrlSilicieAsientoDetalle", New GuidFilterItem("IDAsiento", idAsiento))
        If (dtAsientosDetalle IsNot Nothing) AndAlso (dtAsientosDetalle.Rows.Count > 0) Then
            ' The first detail row supplies the establishment SYNOLOR and model for the whole entry.
            ' If no row is found, mSYNOLOR and mIDModelo keep their previous values.
            mSYNOLOR = dtAsientosDetalle.Rows(0).Item("SYNOLOREs")
            mIDModelo = dtAsientosDetalle.Rows(0).Item("IDModelo")
            SetIDClasificacionModelo()
            MostrarAsiento(dtAsientosDetalle, True)
        Else
            ' The {0} placeholder in the message receives the Guid text of the requested entry.
            ExpertisApp.GenerateMessage("El Asiento '{0}' no existe.", MessageBoxButtons.OK, MessageBoxIcon.Information, idAsiento.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Stores the establishment and model, resolves their classification, and then calls the add
    ''' handler directly with a synthetic CommandEventArgs. A new entry therefore follows exactly
    ''' the same path as a toolbar click.
    ''' </summary>
    Public Overridable Sub GetAsientoNuevo(ByVal strSynolor As String, ByVal strIDModelo As String)
        mSYNOLOR = strSynolor
        mIDModelo = strIDModelo
        SetIDClasificacionModelo()
        AddAsiento1_Click(AddAsiento1, New Janus.Windows.UI.CommandBars.CommandEventArgs(AddAsiento1))
    End Sub

    ''' <summary>
    ''' mGotoRecord False marks new-entry mode. In that mode, Ok starts another blank entry and
    ''' Cancel resets the form, instead of reloading a stored entry.
    ''' </summary>
    Protected Overridable Sub AddAsiento1_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles AddAsiento1.Click
        mGotoRecord = False
        mRegistroGuardado = False

        InicializarDatos()
        HabilitarBotonesToolbar(True)
    End Sub

    ''' <summary>
    ''' Nothing changes unless the user answers Yes. The current row is marked deleted in
    ''' CurrentData, and the whole table is sent to DataEngine.Update under the BdgSilicieAsiento
    ''' entity name. The toolbar is then disabled and RefrescarFormulario is raised.
    ''' </summary>
    Protected Overridable Sub DeleteAsiento1_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles DeleteAsiento1.Click
        If ExpertisApp.GenerateMessage("¿Realmente desea eliminar el(los) registro(s)?", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
            CurrentRow.Delete()
            Dim upd As New UpdateData
            upd.Data = CurrentData
            upd.EntityName = GetType(Business.BodegaSilicie.BdgSilicieAsiento).Name
            Dim BE As New DataEngine
            BE.Update(upd, Nothing)
            HabilitarBotonesToolbar(False)
            RaiseEvent RefrescarFormulario()
        End If
    End Sub

    ''' <summary>
    ''' Saves only when there is no parent form or the parent's entity name matches
    ''' BdgSilicieAsiento. The comparison is by type name, and under Option Compare Text it ignores
    ''' case. Any other parent makes the click do nothing.
    ''' </summary>
    Protected Overridable Sub OK1_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles Ok1.Click
        If (Me.FormularioPadre Is Nothing) OrElse (Me.FormularioPadre IsNot Nothing AndAlso AreEquals(Me.FormularioPadre.EntityName, GetType(Business.BodegaSilicie.BdgSilicieAsiento).Name)) Then

            If Not GuardarDatos() Then Return

            ' With mGotoRecord True, the saved entry is reloaded by the IDAsiento of the current
            ' row. After GetAsientoNuevo, mGotoRecord is False, so the form is cleared for another
            ' new entry instead.
            If mGotoRecord Then
                GoToRecord(Me.CurrentRow.Item("IDAsiento"))
            Else
                InicializarDatos()
                HabilitarBotonesToolbar(False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Nothing is saved. The toolbar is disabled first, so GoToRecord does not see a pending edit
    ''' and ask to save the changes being discarded.
    ''' </summary>
    Protected Overridable Sub Cancel1_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles Cancel1.Click
        HabilitarBotonesToolbar(False)

        ' In existing-entry mode, the stored entry is reloaded, which drops the edits. In
        ' new-entry mode, the form is reset instead.
        If mGotoRecord Then
            GoToRecord(Me.CurrentRow.Item("IDAsiento"))
        Else
            InicializarForm()
        End If
    End Sub

#End Region

#Region "UC Texto Grande"
    ''' <summary>
    ''' Opens FormularioTexto as a larger editor for the description. It is prefilled only when the
    ''' text has a nonzero length. The text box is written back only on OK and only when the text
    ''' changed, so the bound field is not touched by a no-op edit.
    ''' </summary>
    Protected Overridable Sub txtDescripcionProducto1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescripcionProducto1.DoubleClick
        Dim strTexto As String = Me.txtDescripcionProducto1.Text

        Dim formulario As New FormularioTexto
        If Length(strTexto) Then formulario.Texto = strTexto

        formulario.SoloLectura = False
        If formulario.ShowDialog = DialogResult.OK Then
            If AreDifferents(strTexto, formulario.Texto) Then
                Me.txtDescripcionProducto1.Text = formulario.Texto
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works the same way as the description editor, but for the product reference. The bound text
    ''' changes only when the dialog returns OK with different text.
    ''' </summary>
    Protected Overridable Sub txtReferenciaProducto1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtReferenciaProducto1.DoubleClick
        Dim strTexto As String = Me.txtReferenciaProducto1.Text

        Dim formulario As New FormularioTexto
        If Length(strTexto) Then formulario.Texto = strTexto

        formulario.SoloLectura = False
        If formulario.ShowDialog = DialogResult.OK Then
            If AreDifferents(strTexto, formulario.Texto) Then
                Me.txtReferenciaProducto1.Text = formulario.Texto
            End If
        End If
    End Sub
#End Region

End Class
