' Client-maintenance form logic that opens price-history and EMCS dialogs, keeps dependent
' controls in step, and validates a client record before it is saved. Navigation and saves re-run
' the tab handler so labels and visibility match the current record and tab. Before a save, the
' address grid must hold default shipping, invoice and giro addresses, and, when accounting is on,
' each filled-in ledger account is checked against the exercise in mstrIDEjercicio. Edits to
' contact fields set mblnModificado, which the save handler reads to offer copying the changes to
' the linked company, and then clears. Option Compare Text makes string comparisons here, such as
' the tab keys, case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.DAO
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.General
Imports System.ComponentModel
Imports Cyrinex.Expertis.Engine.Event

Partial Public Class MntoClientes
    Inherits SimpleMnto


#Region " Históricos de Precios "

    ''' <summary>
    ''' Opens the price history in price mode for the current client, prefilled from the row
    ''' selected in the jngArticulos grid; ShowDialog blocks until the user closes it.
    ''' </summary>
    Private Sub AbrirHistoricoPrecios()
        Dim FormHP As New FrmHistoricoPreciosClieProv
        FormHP.Opcion = FrmHistoricoPreciosClieProv.Opt.Precios
        FormHP.Entity = New HistoricoPreciosCliente
        FormHP.IDEntity = CurrentRow("IDCliente")
        FormHP.DescIdentity = CurrentRow("DescCliente")

        FormHP.IDArticulo = jngArticulos.GetValue("IDArticulo")
        FormHP.DescArticulo = jngArticulos.GetValue("DescArticulo")
        FormHP.Precio = jngArticulos.GetValue("Precio")

        FormHP.PVP = jngArticulos.GetValue("PVP")
        FormHP.Dto1 = jngArticulos.GetValue("Dto1")
        FormHP.Dto2 = jngArticulos.GetValue("Dto2")
        FormHP.Dto3 = jngArticulos.GetValue("Dto3")

        FormHP.ShowDialog()
    End Sub

    ''' <summary>
    ''' Works like AbrirHistoricoPrecios but in quantity-from mode, taking the article, QDesde
    ''' quantity, price and discounts from the jngArtLinea grid; the article description is read
    ''' from jngArticulos.
    ''' </summary>
    Private Sub AbrirHistoricoPreciosLinea()
        Dim FormHP As New FrmHistoricoPreciosClieProv
        FormHP.Opcion = FrmHistoricoPreciosClieProv.Opt.QDesde
        FormHP.Entity = New HistoricoPreciosClienteQDesde
        FormHP.IDEntity = CurrentRow("IDCliente")
        FormHP.DescIdentity = CurrentRow("DescCliente")

        FormHP.IDArticulo = jngArtLinea.GetValue("IDArticulo")
        FormHP.DescArticulo = jngArticulos.GetValue("DescArticulo")
        FormHP.Cantidad = jngArtLinea.GetValue("QDesde")
        FormHP.Precio = jngArtLinea.GetValue("Precio")

        FormHP.PVP = jngArtLinea.GetValue("PVP")
        FormHP.Dto1 = jngArtLinea.GetValue("Dto1")
        FormHP.Dto2 = jngArtLinea.GetValue("Dto2")
        FormHP.Dto3 = jngArtLinea.GetValue("Dto3")

        FormHP.ShowDialog()
    End Sub

#End Region

#Region "Datos EMCS General"
    ''' <summary>
    ''' Opens the EMCS data dialog on the address row selected in jngDirecciones; nothing happens
    ''' when no row is selected.
    ''' </summary>
    Private Sub AccionDatosEMCS()

        If Not jngDirecciones.GetRow Is Nothing Then
            Dim dlg As New frmDatosEMCS
            ' The grid row wraps a DataRowView, so it is unwrapped to reach the underlying DataRow
            ' that the dialog works on.
            dlg.Row = CType(CType(jngDirecciones.GetRow.DataRow, DataRowView).Row, DataRow)
            dlg.ShowDialog()
        End If

    End Sub
#End Region


    ''' <summary>
    ''' After moving to another record, re-runs the tab handler so account descriptions and group
    ''' controls reflect the new record, then refreshes the risk controls.
    ''' </summary>
    Private Sub MntoClientes_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        TabClientes_Click(TabClientes, New System.EventArgs)

        HabilitarControlesRiesgo()

    End Sub
    ''' <summary>
    ''' After a save, refreshes the selected tab's derived labels and visibility the same way
    ''' navigation does.
    ''' </summary>
    Private Sub MntoClientes_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordUpdated
        TabClientes_Click(TabClientes, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' Runs before a save, and setting e.Cancel stops the save. Deleted records skip the address
    ''' and related-company checks, but the ledger account checks further down still run when
    ''' accounting is enabled.
    ''' </summary>
    Protected Overridable Sub MntoClientes_RecordUpdating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.RecordUpdating
        If Me.RecordsState <> RecordsState.Deleted Then
            Dim dt As DataTable = jngDirecciones.DataSource
            ' A grid with no data source counts as having no addresses and cancels the save.
            If dt Is Nothing Then
                ExpertisApp.GenerateMessage("Debe haber al menos una dirección predeterminada por cada tipo", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
                Return
            Else
                Dim dv As DataView = dt.DefaultView
                ' Restricting to CurrentRows leaves out deleted address rows, so an address
                ' removed in the grid no longer counts; the filter is set on the table's shared
                ' default view.
                dv.RowStateFilter = DataViewRowState.CurrentRows
                If dv Is Nothing OrElse dv.Count = 0 Then
                    ExpertisApp.GenerateMessage("Debe haber al menos una dirección predeterminada por cada tipo", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    e.Cancel = True
                    Return
                Else
                    Dim oDRVPred As DataRowView
                    Dim bEnvio As Boolean
                    Dim bFactura As Boolean
                    Dim bGiro As Boolean
                    ' Scans every visible address and records whether any of them is flagged
                    ' default for shipping, invoice and giro; a null flag counts as not set.
                    ' Example: one row flagged shipping and invoice plus another flagged giro
                    ' passes.
                    For Each oDRVPred In dv
                        If Not oDRVPred.Row.IsNull("PredeterminadaEnvio") AndAlso oDRVPred("PredeterminadaEnvio") = True Then
                            bEnvio = True
                        End If
                        If Not oDRVPred.Row.IsNull("PredeterminadaFactura") AndAlso oDRVPred("PredeterminadaFactura") = True Then
                            bFactura = True
                        End If
                        If Not oDRVPred.Row.IsNull("PredeterminadaGiro") AndAlso oDRVPred("PredeterminadaGiro") = True Then
                            bGiro = True
                        End If
                    Next
                    'Envio
                    If Not bEnvio Then
                        ' Only the first missing default is reported, in the order shipping,
                        ' invoice, giro, so the user sees one message per save attempt.
                        ExpertisApp.GenerateMessage("Debe haber una dirección predeterminada de envío", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        e.Cancel = True
                    Else
                        'Factura
                        If Not bFactura Then
                            ExpertisApp.GenerateMessage("Debe haber una dirección predeterminada de factura", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            e.Cancel = True
                        Else
                            'Giro
                            If Not bGiro Then
                                ExpertisApp.GenerateMessage("Debe haber una dirección predeterminada de giro", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                e.Cancel = True
                            End If
                        End If
                    End If
                End If
            End If

            ' Stops here when an address check failed, so neither the company update prompt nor
            ' the account checks run.
            If e.Cancel Then
                Exit Sub
            End If


            'Actualizar los datos relacionados
            If Length(CurrentRow("IDEmpresa")) > 0 And (mblnModificado) Then
                ' Asked only when the client is linked to a company and a contact field changed
                ' since the last save; answering Yes passes the current data to
                ' Empresa.ActualizarDatosRelacionados through ExecuteTask.
                If ExpertisApp.GenerateMessage("Se han realizado cambios en la Dirección / Formas de Contacto de la Ficha del Cliente. ¿Desea actualizar estos datos en la Ficha de la Empresa Relacionado?", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                    Dim oInfo As New Empresa.infoActualizarDatos
                    oInfo.IDCliente = CurrentRow("IDCliente")
                    oInfo.dt = Me.CurrentData
                    oInfo.EntidadActualizadora = Empresa.enumEntidadActualizadora.Cliente
                    ExpertisApp.ExecuteTask(Of Empresa.infoActualizarDatos)(AddressOf Empresa.ActualizarDatosRelacionados, oInfo)
                End If
                ' The flag is cleared whatever the answer, so the prompt is not repeated for the
                ' same edits; when the client has no company the flag stays set.
                mblnModificado = False
            End If

        End If

        'Seccion para el control de cuentas contables
        If mContabilidad Then
            ' Each filled-in account box is validated in turn against the exercise, business name
            ' and group flag; the first failure cancels the save and the remaining boxes are
            ' skipped. Empty boxes are not checked.
            Dim alta As New AltaPlanContable
            If Not e.Cancel AndAlso Length(AdvCCCliente.Text) > 0 Then
                e.Cancel = Not alta.ValidaCuentaContable(AdvCCCliente.Text, mstrIDEjercicio, fwiRazonSocial.Text, ChkEmpresaGrupo.Checked)
            End If
            If Not e.Cancel AndAlso Length(AdvCCECliente.Text) > 0 Then
                e.Cancel = Not alta.ValidaCuentaContable(AdvCCECliente.Text, mstrIDEjercicio, fwiRazonSocial.Text, ChkEmpresaGrupo.Checked)
            End If

            If Not e.Cancel AndAlso Length(AdvCCEGestionCobros.Text) > 0 Then
                e.Cancel = Not alta.ValidaCuentaContable(AdvCCEGestionCobros.Text, mstrIDEjercicio, fwiRazonSocial.Text, ChkEmpresaGrupo.Checked)
            End If

            If Not e.Cancel AndAlso Length(AdvCCAnticipo.Text) > 0 Then
                e.Cancel = Not alta.ValidaCuentaContable(AdvCCAnticipo.Text, mstrIDEjercicio, fwiRazonSocial.Text, ChkEmpresaGrupo.Checked)
            End If
            If Not e.Cancel AndAlso Length(AdvCCRetencion.Text) > 0 Then
                e.Cancel = Not alta.ValidaCuentaContable(AdvCCRetencion.Text, mstrIDEjercicio, fwiRazonSocial.Text, ChkEmpresaGrupo.Checked)
            End If
            If Not e.Cancel AndAlso Length(AdvCCFianza.Text) > 0 Then
                e.Cancel = Not alta.ValidaCuentaContable(AdvCCFianza.Text, mstrIDEjercicio, fwiRazonSocial.Text, ChkEmpresaGrupo.Checked)
            End If

            If Not e.Cancel AndAlso Length(AdvIDCCEfectosCartera.Text) > 0 Then
                e.Cancel = Not alta.ValidaCuentaContable(AdvIDCCEfectosCartera.Text, mstrIDEjercicio, fwiRazonSocial.Text, ChkEmpresaGrupo.Checked)
            End If
            If Not e.Cancel AndAlso Length(AdvCCFraPdte.Text) > 0 Then
                e.Cancel = Not alta.ValidaCuentaContable(AdvCCFraPdte.Text, mstrIDEjercicio, fwiRazonSocial.Text, ChkEmpresaGrupo.Checked)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the client description into the business name when the user leaves the description
    ''' and the business name is still empty; an existing business name is never overwritten.
    ''' </summary>
    Private Sub fwiDescCliente_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiDescCliente.Leave
        If Length(fwiRazonSocial.Text) = 0 Then
            fwiRazonSocial.Text = fwiDescCliente.Text
        End If
    End Sub

    ''' <summary>
    ''' Despite its name, handles Validated of the address and contact fields, marking that data as
    ''' changed so the save handler can offer to update the linked company.
    ''' </summary>
    Private Sub fwiPoblacion_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiDireccion.Validated, fwiProvincia.Validated, fwiDescCliente.Validated, fwiRazonSocial.Validated, fwiFax.Validated, fwiTelefono.Validated, fwiCif.Validated, FwiEmail.Validated, FwiWeb.Validated, fwiZona.Validated, FwiCodigoPostal.Validated
        mblnModificado = True
    End Sub

    ''' <summary>
    ''' Opens the web address in Internet Explorer on double-click; empty text does nothing.
    ''' </summary>
    Private Sub FwiWeb_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles FwiWeb.DoubleClick
        If Length(FwiWeb.Text) > 0 Then
            System.Diagnostics.Process.Start("IExplore.exe", FwiWeb.Text)
        End If
    End Sub

    Private Sub FwiEmail_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles FwiEmail.DoubleClick
        If FwiEmail.TextLength > 0 Then
            ' Prefixing mailto: lets the shell hand the address to the default mail client.
            Dim strMail As String = "mailto:" & FwiEmail.Text
            System.Diagnostics.Process.Start(strMail)
        End If
    End Sub

#Region " Tab Clientes "
    ''' <summary>
    ''' Refreshes the labels and controls that depend on the selected tab, matched by its key.
    ''' Account descriptions are looked up only when accounting is enabled, and only for the
    ''' accounts shown on that tab.
    ''' </summary>
    Private Sub TabClientes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabClientes.Click
        Dim strTab As String = TabClientes.SelectedTab.Key

        If strTab = "DatosEconomicos" Then
            If mContabilidad Then
                ' DatosEconomicos covers the client, client effects, collection management and
                ' portfolio effects accounts; the advance, retention and deposit labels are filled
                ' on CuentasContables.
                ulCCCliente.Text = DescripcionCContable(mstrIDEjercicio, AdvCCCliente.Text)
                ulCCECliente.Text = DescripcionCContable(mstrIDEjercicio, AdvCCECliente.Text)
                ulCCEGestionCobros.Text = DescripcionCContable(mstrIDEjercicio, AdvCCEGestionCobros.Text)
                ulblIDCCEfectosCartera.Text = DescripcionCContable(mstrIDEjercicio, AdvIDCCEfectosCartera.Text)
            End If
            HabilitarControlesRiesgo()
        ElseIf strTab = "CuentasContables" Then
            If mContabilidad Then
                ulCCAnticipo.Text = DescripcionCContable(mstrIDEjercicio, AdvCCAnticipo.Text)
                ulCCRetencion.Text = DescripcionCContable(mstrIDEjercicio, AdvCCRetencion.Text)
                ulCCFianza.Text = DescripcionCContable(mstrIDEjercicio, AdvCCFianza.Text)

            End If
        ElseIf strTab = "Grupo" Then
            ' The company box is editable only while the client is marked as a group company.
            FwiEmpresa.Enabled = ChkEmpresaGrupo.Checked
            ' Group options are shown only when a client group is entered; an empty group hides
            ' all six controls.
            Dim blnResultado As Boolean = Length(fwiIdGrupoCliente.Text) > 0
            fwiGrupoDireccion.Visible = blnResultado
            fwiGrupoTarifa.Visible = blnResultado
            fwiGrupoArticulo.Visible = blnResultado
            fwiGrupoFactura.Visible = blnResultado
            GrupoPresupuesto.Visible = blnResultado
            chkGrupoRiesgo.Visible = blnResultado
        End If
    End Sub

    ''' <summary>
    ''' Provider and operator are mutually exclusive, so picking a provider clears the operator.
    ''' </summary>
    Private Sub advIDProveedor_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles advIDProveedor.SelectionChanged
        advIDOperario.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Picking an operator clears the provider, mirroring the handler above.
    ''' </summary>
    Private Sub advIDOperario_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles advIDOperario.SelectionChanged
        advIDProveedor.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Unchecking group company clears the linked company to DBNull and locks the box, so no stale
    ''' company stays on the record.
    ''' </summary>
    Private Sub ChkEmpresaGrupo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkEmpresaGrupo.CheckedChanged
        If ChkEmpresaGrupo.Checked Then
            FwiEmpresa.Enabled = True
        Else
            FwiEmpresa.Value = DBNull.Value
            FwiEmpresa.Enabled = False
        End If
    End Sub
#End Region

#Region " Filtros - Plan Contable "
    ''' <summary>
    ''' Limits every ledger account search box to accounts of the current exercise.
    ''' </summary>
    Private Sub advCuentas_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvCCAnticipo.SetPredefinedFilter, AdvCCFianza.SetPredefinedFilter, AdvCCRetencion.SetPredefinedFilter, AdvCCECliente.SetPredefinedFilter, AdvCCEGestionCobros.SetPredefinedFilter, AdvCCCliente.SetPredefinedFilter, AdvIDCCEfectosCartera.SetPredefinedFilter, AdvCCFraPdte.SetPredefinedFilter
        e.Filter.Add(New StringFilterItem("IDEjercicio", FilterOperator.Equal, mstrIDEjercicio))
    End Sub

#End Region

#Region "Validar Codigo Cuentas contables"
    ''' <summary>
    ''' Each Leave handler below follows the same steps: normalise the typed code with PuntoPorCero
    ''' using mintDigitosAux and the exercise, then, if the result is not empty and validates, show
    ''' its description in the matching label. A failed validation leaves the previous label text,
    ''' and the save handler repeats the validation.
    ''' </summary>
    Private Sub AdvIDCCEfectosCartera_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvIDCCEfectosCartera.Leave
        AdvIDCCEfectosCartera.Text = PuntoPorCero(AdvIDCCEfectosCartera.Text, mintDigitosAux, mstrIDEjercicio)

        If Length(AdvIDCCEfectosCartera.Text) > 0 Then
            Dim alta As New AltaPlanContable
            If alta.ValidaCuentaContable(AdvIDCCEfectosCartera.Text, mstrIDEjercicio, fwiRazonSocial.Text, ChkEmpresaGrupo.Checked) Then
                Me.ulblIDCCEfectosCartera.Text = DescripcionCContable(mstrIDEjercicio, AdvIDCCEfectosCartera.Text)
            End If
        End If
    End Sub

    Private Sub advCCCliente_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvCCCliente.Leave
        ' Normalising before validating means the code that is validated and displayed is the
        ' normalised one, not what was typed.
        AdvCCCliente.Text = PuntoPorCero(AdvCCCliente.Text, mintDigitosAux, mstrIDEjercicio)

        If Length(AdvCCCliente.Text) > 0 Then
            Dim alta As New AltaPlanContable
            If alta.ValidaCuentaContable(AdvCCCliente.Text, mstrIDEjercicio, fwiRazonSocial.Text, ChkEmpresaGrupo.Checked) Then
                Me.ulCCCliente.Text = DescripcionCContable(mstrIDEjercicio, AdvCCCliente.Text)
            End If
        End If
    End Sub

    Private Sub advCCECliente_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvCCECliente.Leave
        AdvCCECliente.Text = PuntoPorCero(AdvCCECliente.Text, mintDigitosAux, mstrIDEjercicio)

        If Length(AdvCCECliente.Text) > 0 Then
            Dim alta As New AltaPlanContable
            If alta.ValidaCuentaContable(AdvCCECliente.Text, mstrIDEjercicio, fwiRazonSocial.Text, ChkEmpresaGrupo.Checked) Then
                Me.ulCCECliente.Text = DescripcionCContable(mstrIDEjercicio, AdvCCECliente.Text)
            End If
        End If
    End Sub

    Private Sub advCCEGestionCobros_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvCCEGestionCobros.Leave
        AdvCCEGestionCobros.Text = PuntoPorCero(AdvCCEGestionCobros.Text, mintDigitosAux, mstrIDEjercicio)

        If Length(AdvCCEGestionCobros.Text) > 0 Then
            Dim alta As New AltaPlanContable
            If alta.ValidaCuentaContable(AdvCCEGestionCobros.Text, mstrIDEjercicio, fwiRazonSocial.Text, ChkEmpresaGrupo.Checked) Then
                Me.ulCCEGestionCobros.Text = DescripcionCContable(mstrIDEjercicio, AdvCCEGestionCobros.Text)
            End If
        End If
    End Sub

    Private Sub AdvCCAnticipo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvCCAnticipo.Leave
        AdvCCAnticipo.Text = PuntoPorCero(AdvCCAnticipo.Text, mintDigitosAux, mstrIDEjercicio)

        If Length(AdvCCAnticipo.Text) > 0 Then
            Dim alta As New AltaPlanContable
            If alta.ValidaCuentaContable(AdvCCAnticipo.Text, mstrIDEjercicio, fwiRazonSocial.Text, ChkEmpresaGrupo.Checked) Then
                Me.ulCCAnticipo.Text = DescripcionCContable(mstrIDEjercicio, AdvCCAnticipo.Text)
            End If
        End If
    End Sub

    Private Sub AdvCCFianza_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvCCFianza.Leave
        AdvCCFianza.Text = PuntoPorCero(AdvCCFianza.Text, mintDigitosAux, mstrIDEjercicio)

        If Length(AdvCCFianza.Text) > 0 Then
            Dim alta As New AltaPlanContable
            If alta.ValidaCuentaContable(AdvCCFianza.Text, mstrIDEjercicio, fwiRazonSocial.Text, ChkEmpresaGrupo.Checked) Then
                Me.ulCCFianza.Text = DescripcionCContable(mstrIDEjercicio, AdvCCFianza.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Its description goes to ulbladvCCFraPdte; this account is validated on save but is not
    ''' refreshed by the tab handler.
    ''' </summary>
    Private Sub AdvCCFraPdte_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvCCFraPdte.Leave
        AdvCCFraPdte.Text = PuntoPorCero(AdvCCFraPdte.Text, mintDigitosAux, mstrIDEjercicio)

        If Length(AdvCCFraPdte.Text) > 0 Then
            Dim alta As New AltaPlanContable
            If alta.ValidaCuentaContable(AdvCCFraPdte.Text, mstrIDEjercicio, fwiRazonSocial.Text, ChkEmpresaGrupo.Checked) Then
                Me.ulbladvCCFraPdte.Text = DescripcionCContable(mstrIDEjercicio, AdvCCFraPdte.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Retention account; its label is also refreshed when the CuentasContables tab is clicked.
    ''' </summary>
    Private Sub AdvCCRetencion_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AdvCCRetencion.Leave
        AdvCCRetencion.Text = PuntoPorCero(AdvCCRetencion.Text, mintDigitosAux, mstrIDEjercicio)

        If Length(AdvCCRetencion.Text) > 0 Then
            Dim alta As New AltaPlanContable
            If alta.ValidaCuentaContable(AdvCCRetencion.Text, mstrIDEjercicio, fwiRazonSocial.Text, ChkEmpresaGrupo.Checked) Then
                Me.ulCCRetencion.Text = DescripcionCContable(mstrIDEjercicio, AdvCCRetencion.Text)
            End If
        End If
    End Sub
#End Region

End Class
