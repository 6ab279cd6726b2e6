' Handles part of the offer maintenance form. It exports the current offer to a PDF and emails it,
' opens or creates cost simulations from the simulations grid, and opens the article or evaluator
' form for the selected article line. It also refreshes the form after navigation or a tab change.
' Navigated resets the tab-change flag and then runs ActualizarControlesNoEnlazados,
' ValoresPorDefecto, ActualizarDatosMoneda and ComprobarEstadoOferta in that order, so focus,
' new-row defaults and edit permissions follow the current offer. With Option Compare Text, string
' comparisons such as the tab-key Select Case ignore letter case.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI.WinControls.ColumnTypes
Imports Cyrinex.Expertis.Application.ERP.FactElecCorreo
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Partial Public Class MntoOfertas
    Inherits SimpleMnto

#Region "Atributos"

#End Region

#Region "Acciones Vistas"

    ''' <summary>
    ''' Builds a PDF of the current offer, lets the user edit a prefilled mail, asks for mail
    ''' account credentials and sends it. If the offer's state is 0, it moves the state to 1 and
    ''' saves. The PDF is a temporary file in the application folder and is deleted at the end on
    ''' every path that returns normally.
    ''' </summary>
    Protected Overridable Sub AccionEnviarMailOferta()
        ' The file name and report filter need NumOferta and IDOfertaComercial, so a record still
        ' being created, or no row at all, is skipped.
        If RecordsState = UI.RecordsState.Creating OrElse CurrentRow Is Nothing Then Return

        Dim f As DataTable
        Dim objReport As Report
        Dim sFichero As String

        sFichero = ExpertisApp.Path & "\RptOfertaComercial-" & CommonMembers.TratarSimbolosEspeciales(CurrentRow("NumOferta")) & ".pdf"

        ' Removes a file left by an earlier run, so an old PDF with the same offer number cannot
        ' be attached.
        If IO.File.Exists(sFichero) Then
            IO.File.Delete(sFichero)
        End If

        objReport = New Report("OFCOMMAIL")
        objReport.ExportOptions.ExportType = UI.ReportExportDestinationType.DiskFile
        objReport.ExportOptions.FormatType = UI.ReportExportFormatType.PortableDocFormat
        objReport.ExportOptions.ExportToDiskFile.DiskFileName = ExpertisApp.Path & "\RptOfertaComercial-" & CommonMembers.TratarSimbolosEspeciales(CurrentRow("NumOferta"))

        objReport.Filter.Add(New NumberFilterItem("IDOfertaComercial", CurrentRow("IDOfertaComercial")))
        ' The result of the export is not checked; the mail goes ahead whether or not the file was
        ' written.
        ExpertisApp.OpenReport(objReport)

        Dim frmMail As New frmSendMail
        ' Only the first company row is used for the subject and signature, so an empty result
        ' makes Rows(0) fail.
        Dim dtDatosEmpresa As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf DatosEmpresa.FilterSinLogos, Nothing)

        frmMail.EditarPara = True
        ' Example: company "ACME", NumOferta 120, RevOferta 2 gives "Oferta de ACMENº 120 -
        ' Revisión: 2".
        frmMail.Asunto = "Oferta de " & dtDatosEmpresa.Rows(0)("DescEmpresa") & "Nº " & CurrentRow("NumOferta") & " - Revisión: " & CurrentRow("RevOferta")
        Dim sTexto As String = "Estimado Cliente," & vbNewLine & vbNewLine
        sTexto = sTexto & "Adjunto a este correo encontrará el documento de Oferta: " & CurrentRow("DescOfertaComercial") & " enviado por parte de " & dtDatosEmpresa.Rows(0)("DescEmpresa") & vbNewLine & vbNewLine & vbNewLine
        sTexto = sTexto & "Saludos Cordiales." & vbNewLine
        sTexto = sTexto & dtDatosEmpresa.Rows(0)("DescEmpresa") & vbNewLine & vbNewLine
        sTexto = sTexto & dtDatosEmpresa.Rows(0)("Direccion") & vbNewLine
        sTexto = sTexto & dtDatosEmpresa.Rows(0)("CodPostal") & " " & dtDatosEmpresa.Rows(0)("Poblacion") & " (" & dtDatosEmpresa.Rows(0)("Provincia") & ")" & vbNewLine
        sTexto = sTexto & "Teléfono: " & dtDatosEmpresa.Rows(0)("Telefono") & vbNewLine
        sTexto = sTexto & "Fax: " & dtDatosEmpresa.Rows(0)("Fax") & vbNewLine
        sTexto = sTexto & "Mail: " & dtDatosEmpresa.Rows(0)("EMail")
        frmMail.Mensaje = sTexto

        ' Recipient choice: the client email is used if present, otherwise the company email. With
        ' no row or neither address, Para stays empty for the user to type, since EditarPara is
        ' on.
        f = New DataEngine().Filter("frmOfertaContratoDireccion", New NumberFilterItem("IDOfertaComercial", CurrentRow("IDOfertaComercial")))
        If Not f Is Nothing AndAlso f.Rows.Count > 0 Then
            If Length(f.Rows(0)("EmailCliente")) > 0 Then
                frmMail.Para = Nz(f.Rows(0)("EmailCliente"))
            ElseIf Length(f.Rows(0)("EmailEmpresa")) > 0 Then
                frmMail.Para = Nz(f.Rows(0)("EmailEmpresa"))
            End If
        End If

        If frmMail.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim objMailOptions As New MailOptionsInfo
            Dim DataCorreo As New Business.General.Correos.DataCorreos(Me.EntityName, ExpertisApp.Token.UserID)

            ' The SMTP settings are loaded for this entity and the logged-in user through
            ' DataCorreos.
            objMailOptions.SmtpServerConfig = ExpertisApp.ExecuteTask(Of Business.General.Correos.DataCorreos, SmtpServerInfo)(AddressOf Business.General.Correos.LoadSmtpServerInfo, DataCorreo)
            ' A single-element array, since the upper bound is 0; exactly one mail is sent.
            objMailOptions.Mails = New EmailInfo(0) {}
            objMailOptions.Mails(0) = New EmailInfo
            objMailOptions.Mails(0).Email = frmMail.Para
            objMailOptions.Mails(0).Asunto = frmMail.Asunto
            objMailOptions.Mails(0).Mensaje = frmMail.Mensaje
            If Length(frmMail.Adjunto) > 0 Then
                ' Attachments are joined with ";". The generated PDF comes first, then whatever
                ' the user added in the dialog.
                objMailOptions.Mails(0).FicheroAdjunto = sFichero & ";" & frmMail.Adjunto
            Else
                objMailOptions.Mails(0).FicheroAdjunto = sFichero
            End If
            If Length(frmMail.ParaCC) > 0 Then
                objMailOptions.Mails(0).EMailsCC = frmMail.ParaCC
            End If
            If Length(frmMail.ParaCCO) > 0 Then
                objMailOptions.Mails(0).EMailsCCO = frmMail.ParaCCO
            End If

            Dim frmPass As New FrmPassword
            ' The credentials dialog receives the SMTP settings loaded above; nothing is sent
            ' unless it returns OK.
            frmPass.DatosInfo = objMailOptions.SmtpServerConfig
            frmPass.Text = "Introduzca Usuario y Contraseña de la cuenta de correo"

            If frmPass.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The send result is only passed on to TratarMailLog; the state change below does
                ' not depend on it.
                Dim resultado As LogProcess = FactElecCorreo.Correos.SendMail(objMailOptions)
                FactElecCorreo.Correos.TratarMailLog(resultado)

                ' Only state 0 advances, to 1. Ok.InvokeOnClick then saves the record as if the
                ' user had pressed OK. Offers in any other state are left unchanged.
                If CurrentRow("IDEstadoOferta") = 0 Then
                    CurrentRow("IDEstadoOferta") = 1
                    Ok.InvokeOnClick()
                End If
            Else
                ExpertisApp.GenerateMessage("Se canceló el proceso.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            ExpertisApp.GenerateMessage("Se canceló el proceso.", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        ' Reached after sending and after either cancellation, so the temporary PDF does not
        ' remain on disk.
        If IO.File.Exists(sFichero) Then
            IO.File.Delete(sFichero)
        End If

    End Sub

    ''' <summary>
    ''' Works on record or group-header rows. A numeric IDPresupuesto opens the existing simulation
    ''' in CSTDPRESUP. Otherwise, after confirmation, it creates a simulation for the offer's client
    ''' and company and adds a line for it to the grid's table.
    ''' </summary>
    Protected Overridable Sub AbrirPresupuesto()
        Dim r As Janus.Windows.GridEX.GridEXRow = grxPresupuesto.GetRow

        If r.RowType = Janus.Windows.GridEX.RowType.Record OrElse r.RowType = Janus.Windows.GridEX.RowType.GroupHeader Then
            If IsNumeric(r.Cells("IDPresupuesto").Value) Then
                'abrimos el formulario de simulación del presupuesto existente.
                ExpertisApp.OpenForm("CSTDPRESUP", New NumberFilterItem("IDPresupuesto", grxPresupuesto.GetValue("IDPresupuesto")))
            ElseIf ExpertisApp.GenerateMessage("¿Desea crear un nuevo presupuesto?", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                'se crea un nuevo presupuesto.
                Dim objPresupuesto As New Presupuesto.PresupuestoSimulacion()
                ' IIf passes Nothing instead of an empty client or company value. Both branches
                ' are evaluated, which is harmless here because they only read the row.
                Dim datos As DataTable = objPresupuesto.AccionNuevoPresupuesto(IIf(Length(CurrentRow("IDCliente")) > 0, CurrentRow("IDCliente"), Nothing), IIf(Length(CurrentRow("IDEmpresa")) > 0, CurrentRow("IDEmpresa"), Nothing))
                ' The line is added only when the new simulation comes back with a number.
                If Not datos Is Nothing AndAlso datos.Rows.Count > 0 AndAlso Length(datos.Rows(0)("NPresupuesto")) > 0 Then
                    Dim dt As DataTable
                    Dim dr As DataRow

                    dt = grxPresupuesto.DataSource

                    ' Select() returns a separate array, so rows can be deleted inside the loop.
                    ' Rows with neither key are dropped, such as the unsaved row whose cell values
                    ' are copied next.
                    For Each dr In dt.Select()
                        If Length(dr("IDLineaOfertaDetalle")) = 0 AndAlso Length(dr("IDOfertaComercial")) = 0 Then dr.Delete()
                    Next

                    dr = dt.NewRow
                    For Each dc As DataColumn In dt.Columns
                        ' Columns missing from the grid, or values that cannot be assigned, raise
                        ' errors that are ignored here; those columns keep their defaults.
                        Try
                            If Length(r.Cells(dc.ColumnName).Value) > 0 Then dr(dc.ColumnName) = r.Cells(dc.ColumnName).Value
                        Catch ex As Exception
                        End Try
                    Next
                    dr("IDPresupuesto") = datos.Rows(0)("IDPresupuesto")
                    dr("NPresupuesto") = datos.Rows(0)("NPresupuesto")
                    dr("CosteUnitario") = datos.Rows(0)("CosteStdA")
                    dr("Precio") = datos.Rows(0)("PVPA")
                    ' The simulation's article is set only if it exists in the article master;
                    ' otherwise IdArticulo is an empty string.
                    Dim dtArticulo As DataTable = New DataEngine().Filter("tbMaestroArticulo", New FilterItem("IDArticulo", FilterOperator.Equal, datos.Rows(0)("IDArticuloPresupuesto")))
                    If Not dtArticulo Is Nothing AndAlso dtArticulo.Rows.Count > 0 Then
                        dr("IdArticulo") = datos.Rows(0)("IDArticuloPresupuesto")
                    Else
                        dr("IdArticulo") = String.Empty
                    End If
                    dr("DescDetalle") = datos.Rows(0)("DescArticulo")
                    dt.Rows.Add(dr)

                    ' Discards the grid's pending edit before rebinding, so it is not kept
                    ' alongside the row just added.
                    grxPresupuesto.CancelCurrentEdit()
                    grxPresupuesto.DataSource = dt
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Without an article on the current line there is nothing to open.
    ''' </summary>
    Protected Overridable Sub AbrirArticulo()
        If Length(grxArticulo.GetValue("IDArticulo")) = 0 Then Exit Sub

        ExpertisApp.OpenForm("MARTICULO", New StringFilterItem("IDArticulo", grxArticulo.GetValue("IDArticulo")))
    End Sub

    ''' <summary>
    ''' Before opening the evaluator, stores the line's article, estimated consumption and margin,
    ''' and turns off UpdateOnLeave. These are left for FrmActionClosed, which is attached to the
    ''' evaluator form's Disposed event.
    ''' </summary>
    Protected Overridable Sub AbrirEvaluacion()
        If Length(grxArticulo.GetValue("IDEvaluador")) > 0 Then
            mOriginalValueArticulo = grxArticulo.Value("IDArticulo")
            mOriginalValueQEstimadaConsumo = grxArticulo.Value("QEstimadaConsumo")
            mOriginalValueMargenOfertaTrabajo = grxArticulo.Value("MargenOfertaTrabajo")
            mIDArticuloConfig = grxArticulo.Value("IDArticulo")
            'Cuando hay cambios, los cells que no hacemos update instantaneamente se ponen en Nothing
            'y machacan los valores guardados. Temporalmente vamos a deshabilitar esto.
            grxArticulo.UpdateOnLeave = False
            Dim frm As Object
            Dim sht As New Hashtable
            ' NoNavegar is passed to the opened form as an extra parameter in the hashtable.
            sht("NoNavegar") = True
            frm = ExpertisApp.OpenForm("EVALUADOR", New NumberFilterItem("IDEvaluador", grxArticulo.GetValue("IDEvaluador")), sht)
            ' The returned object is cast to Form, so a non-form or Nothing result makes this line
            ' fail.
            AddHandler CType(frm, Form).Disposed, AddressOf FrmActionClosed
        End If
    End Sub
#End Region

#Region "Eventos Vistas"
    Protected Overridable Sub MntoOfertas_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        ' Checked only when there is no start date, no end date and no consumption-based validity.
        ' For example, an end date alone leaves it unchecked.
        chkIndefinida.Checked = Not IsDate(cbxFechaInicio.Value) And Not IsDate(cbxFechaFin.Value) And Not chkVigenciaQConsumida.Checked
        TreeVentas.NeedUpdate = True
        TreeCompras.NeedUpdate = True
        TreeProyectos.NeedUpdate = True
        ' Cleared so the refresh below does not commit data as if the user had changed tabs.
        mblnCambioPestaña = False
        ActualizarControlesNoEnlazados()
        ValoresPorDefecto()
        ActualizarDatosMoneda()
        ' The tree flags are set again after the refresh calls, so they end up True whatever those
        ' calls did to them.
        TreeVentas.NeedUpdate = True
        TreeCompras.NeedUpdate = True
        TreeProyectos.NeedUpdate = True
        ComprobarEstadoOferta()

    End Sub
    ''' <summary>
    ''' All eight detail grids get the same add, edit and delete permission, taken from the
    ''' ModificarOferta property of the current offer state. IIf converts that Boolean to Janus
    ''' InheritableBoolean.
    ''' </summary>
    Protected Overridable Sub ComprobarEstadoOferta()
        Dim p As Janus.Windows.GridEX.InheritableBoolean = IIf(mPropiedadesEstadoOferta.ModificarOferta, Janus.Windows.GridEX.InheritableBoolean.True, Janus.Windows.GridEX.InheritableBoolean.False)

        grxConcepto.AllowAddNew = p
        grxConcepto.AllowEdit = p
        grxConcepto.AllowDelete = p

        grxDto.AllowAddNew = p
        grxDto.AllowEdit = p
        grxDto.AllowDelete = p

        grxTarifa.AllowAddNew = p
        grxTarifa.AllowEdit = p
        grxTarifa.AllowDelete = p

        grxPresupuesto.AllowAddNew = p
        grxPresupuesto.AllowEdit = p
        grxPresupuesto.AllowDelete = p

        grxPresupPrecio.AllowAddNew = p
        grxPresupPrecio.AllowEdit = p
        grxPresupPrecio.AllowDelete = p

        grxArticulo.AllowAddNew = p
        grxArticulo.AllowEdit = p
        grxArticulo.AllowDelete = p

        grxArticuloPrecio.AllowAddNew = p
        grxArticuloPrecio.AllowEdit = p
        grxArticuloPrecio.AllowDelete = p

        grxDoc.AllowAddNew = p
        grxDoc.AllowEdit = p
        grxDoc.AllowDelete = p
    End Sub

    Protected Overridable Sub TabOferta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabOferta.Click
        ' Marks a user tab change so ActualizarControlesNoEnlazados commits pending header edits.
        mblnCambioPestaña = True

        ActualizarControlesNoEnlazados()
    End Sub

    Protected Overridable Sub ActualizarControlesNoEnlazados()
        ' A detached form has no record, so nothing is refreshed.
        If RecordsState <> Cyrinex.Expertis.Engine.UI.RecordsState.Detached Then
            ' Data is committed only on a user tab change while modifying, and only when the tab
            ' is not "Datos".
            If mblnCambioPestaña AndAlso RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.Modifying AndAlso tabOferta.SelectedTab.Key <> "Datos" Then
                Me.UpdateData(True)
            End If
            ' Each grid tab first focuses cboEstado and then its grid, leaving focus in the grid.
            ' DatosEconomicos also recalculates the breakdown, and Seguimiento only loads
            ' tracking. Other tab keys do nothing beyond the possible commit.
            Select Case tabOferta.SelectedTab.Key
                Case "Descuentos"
                    cboEstado.Focus()
                    grxDto.Focus()
                Case "Tarifa"
                    cboEstado.Focus()
                    grxTarifa.Focus()
                Case "Simulaciones"
                    cboEstado.Focus()
                    grxPresupuesto.Focus()
                Case "Articulo"
                    cboEstado.Focus()
                    grxArticulo.Focus()
                Case "DatosEconomicos"
                    cboEstado.Focus()
                    grxDesglose.Focus()
                    DesgloseEconomico()
                Case "Seguimiento"
                    Me.Seguimiento()
            End Select
        End If

        ' Reset on every path, so only the next tab click sets it again.
        mblnCambioPestaña = False
    End Sub

#End Region

#Region "Acciones Datos"

    ''' <summary>
    ''' Sets the default values that new rows in the detail grids receive. NumOferta is set only
    ''' when the offer number box has text; otherwise each grid keeps its previous default. The
    ''' update and launch flags come from the offer type properties.
    ''' </summary>
    Protected Overridable Sub ValoresPorDefecto()
        'EDU-42314 Valores por defecto en una oferta a añadir/modificar
        If Len(ctbNumOferta.Text) > 0 Then grxDto.Columns("NumOferta").DefaultValue = ctbNumOferta.Text
        grxDto.Columns("ActualizarCliente").DefaultValue = mPropiedadesTipoOferta.PermiteActualizarCliente


        If Len(ctbNumOferta.Text) > 0 Then grxTarifa.Columns("NumOferta").DefaultValue = ctbNumOferta.Text
        grxTarifa.Columns("ActualizarCliente").DefaultValue = mPropiedadesTipoOferta.PermiteActualizarCliente


        If Len(ctbNumOferta.Text) > 0 Then grxPresupuesto.Columns("NumOferta").DefaultValue = ctbNumOferta.Text
        grxPresupuesto.Columns("ActualizarCliente").DefaultValue = mPropiedadesTipoOferta.PermiteActualizarCliente
        grxPresupuesto.Columns("LanzarCompra").DefaultValue = mPropiedadesTipoOferta.PermiteLanzarCompra
        grxPresupuesto.Columns("LanzarVenta").DefaultValue = mPropiedadesTipoOferta.PermiteLanzarVenta

        If Len(ctbNumOferta.Text) > 0 Then grxArticulo.Columns("NumOferta").DefaultValue = ctbNumOferta.Text

        ' The article discount defaults to the offer's commercial discount, or 0 if it is null;
        ' for example, DtoComercial 5 gives 5. The three component discounts always start at 0.
        grxArticulo.Columns("Dto").DefaultValue = Nz(CurrentRow("DtoComercial"), 0)
        grxArticulo.Columns("DtoComp1").DefaultValue = 0
        grxArticulo.Columns("DtoComp2").DefaultValue = 0
        grxArticulo.Columns("DtoComp3").DefaultValue = 0

    End Sub

#End Region


End Class
