' Handles two bulk e-mail actions on the advanced company screen, and the saving and deleting of
' its stored filters. Each mail action turns the checked grid rows into a DataView of rows that
' have a contact e-mail. It collects the subject, body and attachments through frmSendMail, loads
' the SMTP settings and lets the user confirm the credentials. It then runs the send behind a
' progress form, which returns a LogProcess. That log drives an optional error report and decides
' which rows are recorded as sent, by matching each row's e-mail against the failed addresses.
' Option Compare Text makes the string comparisons in this file ignore case, including those
' e-mail matches.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Business.CRM.FiltroCISuperior
Imports Cyrinex.Expertis.Business.CRM.FiltroCIGeneral
Imports Cyrinex.Expertis.Business.CRM.CorreoCI
Imports Cyrinex.Expertis.Business.CRM.InformacionCorreoEnviadoPersona
Imports Cyrinex.Expertis.Business.CRM.InformacionCorreoEnviadoActividad
Imports Cyrinex.Expertis.Application.ERP.FactElecCorreo
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.UI.ExpertisApp
Imports Cyrinex.Expertis.Business.CRM.CIEmpresas
Imports Cyrinex.Expertis.Business.General.Correos
Imports Janus.Windows.GridEX

Partial Public Class CIEmpresasAvanzadas
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

#Region "Declaraciones"

#End Region

#Region " Enviar Mail a Actividades Marcadas "

    ''' <summary>
    ''' Sends one mail to every checked activity row, but only when all of them have a contact
    ''' e-mail. With an empty grid it does nothing at all, and with rows but none checked it asks
    ''' the user to select some.
    ''' </summary>
    Public Sub AccionEnvioMasivoMailsActividades()
        Dim EnviarMailsActividades As EnviarMailsActividades
        If GridActividades.RowCount > 0 Then
            If GridActividades.CheckedRecordsCount > 0 Then
                If GenerateMessage("Se procederá al envío masivo de mails de las líneas seleccionadas y cuya Persona de Contacto o Empresa tenga un mail asociado. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    ' The view is built from the checked records only, so the filter below and the
                    ' later save step see just the rows the user marked.
                    Dim dv As New DataView(GridActividades.CheckedRecords)
                    Dim filter As New Filter
                    filter.Add(New Cyrinex.Expertis.Engine.IsNullFilterItem("EmailPersonaContacto", False))
                    dv.RowFilter = filter.Compose(New AdoFilterComposer)

                    ' The filtered view is compared with the whole table of checked rows. For
                    ' example, if 5 rows are checked and only 4 have an e-mail, 4 is not 5 and the
                    ' whole send is cancelled rather than mailing part of the selection.
                    If dv.Count = dv.Table.Rows.Count Then

                        Dim frmEnviarMail As New Cyrinex.Expertis.Application.ERP.FactElecCorreo.frmSendMail()
                        ' Recipients come from the rows, so the form's To field is hidden and
                        ' cannot be edited.
                        frmEnviarMail.VerPara = False
                        frmEnviarMail.EditarPara = False
                        If frmEnviarMail.ShowDialog = Windows.Forms.DialogResult.OK Then

                            Dim info As New MailOptionsInfo

                            ' The stored SMTP settings for this entity and user are loaded before
                            ' the credential prompt. FrmPassword starts from them, and its edited
                            ' copy replaces them when confirmed.
                            Dim port = New DataCorreos(EntityName, ExpertisApp.Token.UserID)

                            info.SmtpServerConfig = ExpertisApp.ExecuteTask(Of DataCorreos, SmtpServerInfo) _
                                                                            (AddressOf LoadSmtpServerInfo, port)

                            Dim frm As New Cyrinex.Expertis.Application.ERP.FactElecCorreo.FrmPassword()
                            frm.Text = "Introduzca Contraseña/Usuario"
                            frm.DatosInfo = info.SmtpServerConfig
                            ' Cancelling the credential dialog sends nothing and records nothing.
                            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                                info.SmtpServerConfig = frm.DatosInfo

                                Dim strMsgProcess As String = "Los correos se están enviando, el proceso tardará unos minutos."
                                Dim strTitleProcess As String = "Proceso de Envío de Correos"

                                ' The delegate is started by the progress form with an argument
                                ' array holding the options, the filtered view, subject, body,
                                ' attachment and message file, in that order. The LogProcess it
                                ' returns carries the failed sends.
                                EnviarMailsActividades = AddressOf EnviarMails

                                Dim Progreso As New FrmProgresoProceso
                                Dim log As LogProcess = CType(Progreso.Start(EnviarMailsActividades, New Object() {info, dv, frmEnviarMail.Asunto, frmEnviarMail.Mensaje, frmEnviarMail.Adjunto, frmEnviarMail.FicheroMensaje}, strMsgProcess, strTitleProcess), LogProcess)
                                FactElecCorreo.Correos.TratarMailLog(log)

                                ' The error report lists each failed address (Elements) next to
                                ' its message. It is offered only when the log holds at least one
                                ' error, and it is printed only if the user answers Yes.
                                If Not log.Errors Is Nothing AndAlso log.Errors.Length > 0 Then
                                    If GenerateMessage("No se han enviado algunos correos por errores.|¿Desea imprimir el listado de los envíos erróneos?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, vbCrLf) = DialogResult.Yes Then
                                        Dim dtError As New DataTable
                                        dtError.Columns.Add("Mail", GetType(String))
                                        dtError.Columns.Add("Mensaje", GetType(String))
                                        Dim drError As DataRow
                                        For Each classError As ClassErrors In log.Errors
                                            drError = dtError.NewRow
                                            drError("Mail") = classError.Elements
                                            drError("Mensaje") = classError.MessageError
                                            dtError.Rows.Add(drError)
                                        Next

                                        ' AcceptChanges marks the built rows as unchanged before
                                        ' the table becomes the report's data source.
                                        dtError.AcceptChanges()
                                        Dim Rpt As New Report("RPTERRMAIL")
                                        Rpt.DataSource = dtError
                                        Rpt.ExportOptions.PromptUser = True
                                        Call OpenReport(Rpt)
                                    End If
                                End If


                                ' The mail content is copied from the send form into an EmailInfo,
                                ' so the stored record carries the same subject, body and files
                                ' that were sent.
                                Dim dataCorreo As New EmailInfo

                                With dataCorreo
                                    .Asunto = frmEnviarMail.Asunto
                                    .Mensaje = frmEnviarMail.Mensaje
                                    .FicheroAdjunto = frmEnviarMail.Adjunto
                                    .FicheroMensaje = frmEnviarMail.FicheroMensaje
                                End With

                                ' This runs whether or not errors occurred, because failed
                                ' addresses are filtered out inside the save method.
                                GuardarInformacionMailsEnviadosPorActividad(log, dataCorreo, dv)
                            End If
                        End If

                        ' This sits outside the send dialog's If, so the checks are cleared even
                        ' when the user cancels frmSendMail or the password prompt.
                        Me.UnCheckAllRecords()
                    Else
                        GenerateMessage("Algunas líneas seleccionadas no tienen un mail asociado. Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                End If
            Else
                ExpertisApp.GenerateMessage("Debe seleccionar alguna línea.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the list of activities that were mailed successfully and stores it through
    ''' InformacionCorreoEnviadoActividad.GuardarInformacionMailingsEnviados. A row is skipped when
    ''' its EmailPersonaContacto equals the Elements of any log error. For example, with checked
    ''' e-mails a, b and c and an error logged for b, only the activities for a and c are saved.
    ''' </summary>
    Private Sub GuardarInformacionMailsEnviadosPorActividad(ByVal log As LogProcess, ByVal dataCorreo As EmailInfo, ByVal dvActividadesMarcadas As DataView)

        ' The array starts empty, so UBound is -1 and the first ReDim Preserve creates index 0.
        ' Each kept row then grows the array by one.
        Dim Actividades() As dataActividad = New dataActividad() {}

        For Each drvActividad As DataRowView In dvActividadesMarcadas
            Dim blnExiste As Boolean = True
            ' Every error is checked without stopping at the first match. The flag only ever
            ' changes from True to False, so a single matching error excludes the row.
            For Each ClassError As ClassErrors In log.Errors
                If ClassError.Elements = drvActividad.Row("EmailPersonaContacto") Then
                    blnExiste = False
                End If
            Next

            If blnExiste = True Then
                ReDim Preserve Actividades(UBound(Actividades) + 1)
                Actividades(UBound(Actividades)) = New dataActividad
                Actividades(UBound(Actividades)).IDActividad = CInt(drvActividad.Row("IDActividad"))
                Actividades(UBound(Actividades)).Email = CStr(drvActividad.Row("EmailPersonaContacto"))
            End If
        Next

        ' When every send failed, the array stays empty and nothing is stored.
        If Actividades.Length > 0 Then
            Dim data As New dataActividadCorreo(Actividades, dataCorreo)
            ExpertisApp.ExecuteTask(Of dataActividadCorreo)(AddressOf InformacionCorreoEnviadoActividad.GuardarInformacionMailingsEnviados, data)
        End If

    End Sub

#End Region

#Region " Enviar Mail a Personas Marcadas "

    ''' <summary>
    ''' Works like the activity version, with one difference: rows without an e-mail are dropped
    ''' instead of cancelling the run. The send goes ahead if at least one checked row has a contact
    ''' e-mail, and the cancel message appears only when none does.
    ''' </summary>
    Public Sub AccionEnvioMasivoMailsPersonaContacto()

        If GridPersonas.RowCount <= 0 Then Exit Sub

        Dim EnviarMailsPersonas As EnviarMailsPersonas

        If Me.GridPersonas.CheckedRecordsCount > 0 Then
            If GenerateMessage("Se procederá al envío masivo de mails de las líneas seleccionadas y cuya Persona de Contacto o Empresa tenga un mail asociado. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                Dim dv As New DataView(GridPersonas.CheckedRecords)
                Dim filter As New Filter
                filter.Add(New Cyrinex.Expertis.Engine.IsNullFilterItem("EmailPersonaContacto", False))
                ' A second condition is composed into the same row filter: the Expertis.Checkvalue
                ' column must equal 1.
                filter.Add(New Cyrinex.Expertis.Engine.NumberFilterItem("Expertis.Checkvalue", 1))
                dv.RowFilter = filter.Compose(New AdoFilterComposer)
                ' For example, with 4 checked rows of which 1 has no e-mail, dv.Count is 3 and the
                ' mails go to those 3 rows.
                If dv.Count > 0 Then
                    Dim frmEnviarMail As New Cyrinex.Expertis.Application.ERP.FactElecCorreo.frmSendMail()
                    frmEnviarMail.VerPara = False
                    frmEnviarMail.EditarPara = False

                    If frmEnviarMail.ShowDialog = Windows.Forms.DialogResult.OK Then

                        Dim info As New MailOptionsInfo

                        Dim port = New DataCorreos(EntityName, ExpertisApp.Token.UserID)

                        info.SmtpServerConfig = ExpertisApp.ExecuteTask(Of DataCorreos, SmtpServerInfo) _
                                                                        (AddressOf LoadSmtpServerInfo, port)

                        Dim frm As New Cyrinex.Expertis.Application.ERP.FactElecCorreo.FrmPassword()
                        frm.Text = "Introduzca Contraseña Usuario"
                        frm.DatosInfo = info.SmtpServerConfig
                        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                            info.SmtpServerConfig = frm.DatosInfo

                            Dim strMsgProcess As String = "Los correos se están enviando, el proceso tardará unos minutos."
                            Dim strTitleProcess As String = "Proceso de Envío de Correos"

                            EnviarMailsPersonas = AddressOf EnviarMailsP

                            Dim Progreso As New FrmProgresoProceso
                            Dim log As LogProcess = CType(Progreso.Start(EnviarMailsPersonas, New Object() {info, dv, frmEnviarMail.Asunto, frmEnviarMail.Mensaje, frmEnviarMail.Adjunto, frmEnviarMail.FicheroMensaje}, strMsgProcess, strTitleProcess), LogProcess)
                            FactElecCorreo.Correos.TratarMailLog(log)

                            If Not log.Errors Is Nothing AndAlso log.Errors.Length > 0 Then
                                If GenerateMessage("No se han enviado algunos correos por errores.|¿Desea imprimir el listado de los envíos erróneos?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, vbCrLf) = DialogResult.Yes Then

                                    Dim dtError As New DataTable
                                    dtError.Columns.Add("Mail", GetType(String))
                                    dtError.Columns.Add("Mensaje", GetType(String))
                                    Dim drError As DataRow
                                    For Each classError As ClassErrors In log.Errors
                                        drError = dtError.NewRow
                                        drError("Mail") = classError.Elements
                                        drError("Mensaje") = classError.MessageError
                                        dtError.Rows.Add(drError)
                                    Next

                                    dtError.AcceptChanges()
                                    Dim Rpt As New Report("RPTERRMAIL")
                                    Rpt.DataSource = dtError
                                    Rpt.ExportOptions.PromptUser = True
                                    Call OpenReport(Rpt)
                                End If
                            End If

                            Dim dataCorreo As New EmailInfo

                            With dataCorreo
                                .Asunto = frmEnviarMail.Asunto
                                .Mensaje = frmEnviarMail.Mensaje
                                .FicheroAdjunto = frmEnviarMail.Adjunto
                                .FicheroMensaje = frmEnviarMail.FicheroMensaje
                            End With

                            ' The same filtered view that was mailed is passed on, so only persons
                            ' in the send are candidates for the stored record.
                            GuardarInformacionMailsEnviadosPorPersona(log, dataCorreo, dv)
                        End If
                    End If

                    ' As in the activity action, the checks are cleared even when either dialog
                    ' was cancelled.
                    Me.UnCheckAllRecords()
                Else
                    GenerateMessage("Las líneas seleccionadas no tinen un mail asociado. Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If
            End If
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar alguna línea.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Applies the same rule as the activity version, but keyed by IDPersona. A person whose
    ''' contact e-mail matches any logged error is left out, and nothing is stored if no person
    ''' remains.
    ''' </summary>
    Private Sub GuardarInformacionMailsEnviadosPorPersona(ByVal log As LogProcess, ByVal dataCorreo As EmailInfo, ByVal dvPersonasMarcadas As DataView)

        Dim Personas() As InformacionCorreoEnviadoPersona.dataPersona = New InformacionCorreoEnviadoPersona.dataPersona() {}

        For Each drvPersona As DataRowView In dvPersonasMarcadas
            Dim blnExiste As Boolean = True
            For Each ClassError As ClassErrors In log.Errors
                If ClassError.Elements = drvPersona.Row("EmailPersonaContacto") Then
                    blnExiste = False
                End If
            Next

            If blnExiste = True Then
                ' The array grows from an initial UBound of -1, one slot per person kept.
                ReDim Preserve Personas(UBound(Personas) + 1)
                Personas(UBound(Personas)) = New InformacionCorreoEnviadoPersona.dataPersona()
                Personas(UBound(Personas)).IDPersona = CInt(drvPersona.Row("IDPersona"))
                Personas(UBound(Personas)).Email = CStr(drvPersona.Row("EmailPersonaContacto"))
            End If

        Next

        If Personas.Length > 0 Then
            Dim data As New dataPersonaCorreo(Personas, dataCorreo)
            ExpertisApp.ExecuteTask(Of dataPersonaCorreo)(AddressOf InformacionCorreoEnviadoPersona.GuardarInformacionMailingsEnviados, data)
        End If

    End Sub

#End Region

#Region " Eventos de click en los filtros "

    ''' <summary>
    ''' Saves the current criteria as a named filter. The advanced filter is stored first, and the
    ''' ID it returns then keys both the general criteria and the menu command that re-applies the
    ''' filter.
    ''' </summary>
    Private Sub Save_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles Save1.Click

        Dim elementosmenuacopiar(-1) As String
        For Each elementosmenu As Janus.Windows.UI.CommandBars.UICommand In Filtros1.Commands
            ReDim Preserve elementosmenuacopiar(UBound(elementosmenuacopiar) + 1)
            elementosmenuacopiar(UBound(elementosmenuacopiar)) = elementosmenu.Key
        Next
        Dim frm As New frmSaveCriterios
        frm.FiltrosInfo = FiltrosPrograma

        ' OrElse short-circuits, so ConstruirWhereConsulta is called only when no advanced WHERE
        ' exists yet. If it returns False, the save stops before the name dialog opens.
        If Length(mstrWhereAvanzada) > 0 OrElse ConstruirWhereConsulta() Then

            If frm.ShowDialog = DialogResult.OK Then

                FiltroAvanzadoInfo.DescFiltro = frm.texto
                FiltroAvanzadoInfo.IDPrograma = Me.ProgramInfo.ProgramID
                FiltroAvanzadoInfo.WhereAvanzada = Me.mstrWhereAvanzada

                FiltroAvanzadoInfo.IDFiltro = frm.IDFiltro

                ' Each of the four upper criteria is attached only when its text box is non-empty.
                ' The operator falls back to -1 through Nz when its combo has no value.
                If Length(txtCriterioEmpresa.Text) > 0 Then
                    Dim filtro1 As New ConfigFiltroSuperior
                    filtro1.strWhere = txtCriterioEmpresa.Text
                    filtro1.blnIN = chkEmpresa.Checked
                    filtro1.strOperador = Nz(cmbOperadorEmpresa.Value, -1)
                    FiltroAvanzadoInfo.Filtro1 = filtro1
                End If

                If Length(txtCriterioActividad.Text) > 0 Then
                    Dim filtro2 As New ConfigFiltroSuperior
                    filtro2.strWhere = txtCriterioActividad.Text
                    filtro2.blnIN = chkActividad.Checked
                    filtro2.strOperador = Nz(cmbOperadorActividad.Value, -1)
                    FiltroAvanzadoInfo.Filtro2 = filtro2
                End If

                If Length(txtCriterioCategoria.Text) > 0 Then
                    Dim filtro3 As New ConfigFiltroSuperior
                    filtro3.strWhere = txtCriterioCategoria.Text
                    filtro3.blnIN = chkCategoria.Checked
                    filtro3.strOperador = Nz(cmbOperadorCategoria.Value, -1)
                    FiltroAvanzadoInfo.Filtro3 = filtro3
                End If

                If Length(txtCriterioPersona.Text) > 0 Then
                    Dim filtro4 As New ConfigFiltroSuperior
                    filtro4.strWhere = txtCriterioPersona.Text
                    filtro4.blnIN = chkPersona.Checked
                    filtro4.strOperador = Nz(cmbOperadorPersona.Value, -1)
                    FiltroAvanzadoInfo.Filtro4 = filtro4
                End If

                Dim IDFiltro1 As String
                ' GuardarFiltro returns the ID as a string. CInt converts it for the general
                ' filter record, and the string itself is used unchanged as the command key
                ' further down.
                IDFiltro1 = ExpertisApp.ExecuteTask(Of FiltroSuperiorInfo, String) _
                  (AddressOf FiltroCISuperior.GuardarFiltro, FiltroAvanzadoInfo)

                ' Or evaluates both sides, and the general info is rebuilt when either the general
                ' filter array or the general WHERE text is empty.
                If FiltrosGenerales.Length <= 0 Or Length(Me.mstrWhereGeneral) <= 0 Then
                    RellenarGeneralInfo()
                End If

                Dim dataFiltroInfo As New DataGuardarFiltro
                dataFiltroInfo.idFiltro = CInt(IDFiltro1)
                dataFiltroInfo.filtroInfo = Me.FiltrosGenerales
                ExpertisApp.ExecuteTask(Of DataGuardarFiltro) _
                     (AddressOf FiltroCIGeneral.GuardarFiltro, dataFiltroInfo)

                ' The tab is renamed with the filter name, and the delete handler compares this
                ' text to tell whether the filter it removes is the active one.
                CambiarNombrePestaña(frm.texto)

                ' LoadFiltros must run first so that the menu contains a command for the new ID.
                ' InvokeOnClick then applies the saved filter as if the user had picked it.
                LoadFiltros()
                Filtros1.Commands(IDFiltro1).InvokeOnClick()

            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the filter chosen in frmSaveCriterios, which is reused here with a delete caption
    ''' and prompt, and then reloads the filter menu.
    ''' </summary>
    Private Sub DeleteFiltros1_Click(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles DeleteFiltros1.Click
        Dim frm As New frmSaveCriterios
        frm.Text = "Borrado de filtros"
        frm.Label.Text = "Seleccione el filtro que desea borrar"
        frm.FiltrosInfo = FiltrosPrograma
        If frm.ShowDialog = DialogResult.OK Then
            ExpertisApp.ExecuteTask(Of Integer)(AddressOf FiltroCISuperior.DeleteFiltro, frm.IDFiltro)
            LoadFiltros()

            ' The Avanzados tab carries the name of the applied filter, so matching text means the
            ' active filter was just deleted.
            If TabCriterios.TabPages("Avanzados").Text = frm.ComboBox.Text Then
                ' Se ha borrado un filtro, por lo que hay que borrar todos los criterios especiales
                VaciarFiltrosEspeciales("Empresa")
                VaciarFiltrosEspeciales("EmpresaActividad")
                VaciarFiltrosEspeciales("EmpresaCategoria")
                ' Clearing the WHERE strings means the next save must rebuild the query through
                ' ConstruirWhereConsulta.
                Me.mstrWhereConsulta = Nothing
                Me.mstrWhereAvanzada = Nothing
                Me.mstrWhereGeneral = Nothing
            End If
        End If
    End Sub

#End Region

#Region " Controles "

#End Region

End Class
