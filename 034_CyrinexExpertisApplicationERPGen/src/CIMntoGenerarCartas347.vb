' Shows 347-model declaration data in two grids, clients on the "Principal" tab and suppliers on
' the "Secundario" tab, where the user can filter by NIF, check rows, print the letter report or
' email each checked row its own PDF letter. The client and supplier tables arrive through a
' Params hashtable and live in shared fields that QueryExecuting filters and binds to whichever
' tab is active. On load, parameters are read and the year combo is filled before initial values
' are applied, and the query runs at once only when a hashtable was passed. Option Compare Text
' makes the tab key comparisons below case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.General.Correos
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Ficheros
Imports Cyrinex.Expertis.Application.ERP.FactElecCorreo

Public Class CIMntoGenerarCartas347


    ''' <summary>
    ''' Client rows taken from the "Clientes" parameter; bound to GridClientes by QueryExecuting and
    ''' reset to Nothing when the model selection changes.
    ''' </summary>
    Protected MDtClientes As DataTable
    Protected MDtProveedores As DataTable
    ''' <summary>
    ''' Model shown in AdvIDTipoFichero on load and after a filter clear: the IDModelo parameter,
    ''' else IDTipoFichero, else the first model starting with 347.
    ''' </summary>
    Protected mIDModeloInit As String
    ''' <summary>
    ''' Stays Nothing unless a nonzero year was passed, so LoadValuesInit then leaves the year combo
    ''' untouched.
    ''' </summary>
    Protected mAñoDeclaracionIVAInit As Integer?
    ''' <summary>
    ''' Set only when Params is a Hashtable, which makes Load run the query straight away.
    ''' </summary>
    Protected mblnExecute As Boolean

    ''' <summary>
    ''' Shows the NIF search box matching the active tab, since QueryExecuting filters only the
    ''' active tab's table by its own box.
    ''' </summary>
    Protected Overridable Sub Tab1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tab1.Click
        Dim key As String = Tab1.SelectedTab.Key
        If key = "Principal" Then
            lblCliente.Visible = True
            advCliente.Visible = True
            lblProveedor.Visible = False
            AdvProveedor.Visible = False
        ElseIf key = "Secundario" Then
            lblCliente.Visible = False
            advCliente.Visible = False
            lblProveedor.Visible = True
            AdvProveedor.Visible = True
        End If
    End Sub

    Protected Overridable Sub ShowFilter_Click(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs) Handles ShowFilter.Click
        ' Flips the filter panel between shown and hidden on each click.
        Me.Panel1.Visible = IIf(Me.Panel1.Visible = True, False, True)
    End Sub

    ''' <summary>
    ''' Restores the initial model and year and clears both NIF boxes; Load stays False here, so the
    ''' year combo's enabled state is not changed.
    ''' </summary>
    Protected Overridable Sub CIMntoGenerarCartas347_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        LoadValuesInit()
    End Sub

    ''' <summary>
    ''' Order matters: LoadParams fills the init fields and CargarComboDeclaraciones fills the year
    ''' list before LoadValuesInit assigns them.
    ''' </summary>
    Protected Overridable Sub CIMntoGenerarCartas347_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            LoadToolBarActions()
            LoadParams()
            LoadGridActions()
            CargarComboDeclaraciones()
            LoadValuesInit(True)

            If mblnExecute Then
                Me.Execute()
            End If

        End If
    End Sub

    ''' <summary>
    ''' With no Params the default model is looked up; with Params that are not a Hashtable nothing
    ''' is set, so the model box keeps its own value.
    ''' </summary>
    Protected Overridable Sub LoadParams()
        If Not Me.Params Is Nothing Then
            If TypeOf Me.Params Is Hashtable Then
                Dim ht As Hashtable = CType(Me.Params, Hashtable)

                ' A missing or zero year leaves the field Nothing.
                If ht.ContainsKey("AñoDeclaracionIVA") AndAlso Nz(ht("AñoDeclaracionIVA"), 0) <> 0 Then mAñoDeclaracionIVAInit = CType(ht("AñoDeclaracionIVA"), Integer?)

                If ht.ContainsKey("IDModelo") AndAlso Length(ht("IDModelo")) > 0 Then
                    mIDModeloInit = CType(ht("IDModelo"), String)
                ElseIf ht.ContainsKey("IDTipoFichero") AndAlso Length(ht("IDTipoFichero")) > 0 Then
                    mIDModeloInit = CType(ht("IDTipoFichero"), String)
                Else
                    mIDModeloInit = GetModeloInit()
                End If

                ' A missing key makes the Hashtable return Nothing, so that grid stays unbound
                ' when the query runs.
                MDtClientes = CType(ht("Clientes"), DataTable)
                MDtProveedores = CType(ht("Proveedores"), DataTable)
                mblnExecute = True
            End If
        Else
            mIDModeloInit = GetModeloInit()
        End If
    End Sub
    ''' <summary>
    ''' Returns the first model whose IDModelo starts with 347; with no match the function reaches
    ''' its end and yields Nothing.
    ''' </summary>
    Protected Overridable Function GetModeloInit() As String
        Dim f As New Filter
        f.Add(New LikeFilterItem("IDModelo", "347*"))
        Dim dt As DataTable = New FicherosModelo().Filter(f)
        If dt.Rows.Count > 0 Then Return CType(dt.Rows(0)("IDModelo"), String)
    End Function
    ''' <summary>
    ''' Load is True only from the form's Load event, so only that call can lock the year combo.
    ''' </summary>
    Protected Overridable Sub LoadValuesInit(Optional ByVal Load As Boolean = False)

        Me.advCliente.Value = DBNull.Value
        Me.AdvProveedor.Value = DBNull.Value
        If Not mIDModeloInit Is Nothing Then
            Me.AdvIDTipoFichero.Value = mIDModeloInit
        End If

        If Not mAñoDeclaracionIVAInit Is Nothing Then
            Me.cboAnioDeclaracion.Value = mAñoDeclaracionIVAInit
        End If
        ' Locks the year when one is already set at load time, for instance from a year passed in
        ' Params, so the user cannot change it.
        If Load AndAlso Nz(Me.cboAnioDeclaracion.Value) <> 0 Then
            Me.cboAnioDeclaracion.Enabled = False
        End If
    End Sub

    Protected Overridable Sub LoadGridActions()
        ' Both actions open the master form filtered by the Identificador of the grid's current
        ' row.
        Me.GridClientes.Actions.Add("Ver Cliente", AddressOf AccionVerCliente, ExpertisApp.GetIcon("Clientes.ico"))
        Me.GridProveedores.Actions.Add("Ver Proveedor", AddressOf AccionVerProveedor, ExpertisApp.GetIcon("Proveedores.ico"))
    End Sub

    Protected Overridable Sub AccionVerCliente()
        ExpertisApp.OpenForm("MCLIENTE", New StringFilterItem("IDCliente", Me.GridClientes.GetValue("Identificador")))
    End Sub

    Protected Overridable Sub AccionVerProveedor()
        ExpertisApp.OpenForm("MPROV", New StringFilterItem("IDProveedor", Me.GridProveedores.GetValue("Identificador")))
    End Sub

    Protected Overridable Sub LoadToolBarActions()
        Me.FormActions.Add("Enviar Carta 347 por E-Mail", AddressOf AccionEnviarMailCarta, ExpertisApp.GetIcon("mail_forward.ico"))
    End Sub

    ''' <summary>
    ''' Takes the checked rows of the active tab, requires every one to have an Email, builds a
    ''' default subject and body from the company data, exports one PDF per row, asks for mail
    ''' credentials, sends all mails and then deletes the attachments. Does nothing unless records
    ''' are loaded.
    ''' </summary>
    Protected Overridable Sub AccionEnviarMailCarta()

        ' Any single row with a null Email turns this False and blocks the whole batch.
        Dim blnEmail As Boolean = True
        Dim blnClientes As Boolean = False
        Dim blnProveedores As Boolean = False

        If RecordsState = UI.RecordsState.DataLoaded Then
            Dim dt As New DataTable
            Dim key As String = Tab1.SelectedTab.Key
            If key = "Principal" Then
                If GridClientes.CheckedRecords IsNot Nothing AndAlso GridClientes.CheckedRecords.Rows.Count > 0 Then
                    dt = GridClientes.CheckedRecords
                    blnClientes = True
                Else
                    ExpertisApp.GenerateMessage("No hay Clientes seleccionados.")
                End If
            ElseIf key = "Secundario" Then
                If GridProveedores.CheckedRecords IsNot Nothing AndAlso GridProveedores.CheckedRecords.Rows.Count > 0 Then
                    dt = GridProveedores.CheckedRecords
                    blnProveedores = True
                Else
                    ExpertisApp.GenerateMessage("No hay Proveedores seleccionados.")
                End If
            End If

            ' With no checked rows the loop does nothing, blnEmail stays True and the row count
            ' check below stops the process.
            For Each drNew As DataRow In dt.Rows
                If IsDBNull(drNew("Email")) Then
                    blnEmail = False
                End If
            Next

            If blnEmail Then
                If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then

                    Dim frmSendMail As New frmSendMail
                    ' The company row at index 0 supplies the subject, signature and contact
                    ' lines, so at least one company row must come back.
                    Dim emi As DataTable = Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf DatosEmpresa.FilterSinLogos, Nothing)
                    ' Recipient fields are hidden because each mail goes to the Email of its own
                    ' row.
                    frmSendMail.EditarPara = False
                    frmSendMail.VerPara = False
                    frmSendMail.Asunto = "Carta de " & emi.Rows(0)("DescEmpresa")
                    Dim Mensaje As String = "Estimado Cliente," & vbCrLf & vbCrLf
                    Mensaje = Mensaje & "Adjunto a este correo encontrará el documento con los importes trimestrales superiores a 3.000€ enviado por parte de " & emi.Rows(0)("DescEmpresa") & vbCrLf & vbCrLf & vbCrLf
                    Mensaje = Mensaje & "Saludos Cordiales." & vbCrLf
                    Mensaje = Mensaje & emi.Rows(0)("DescEmpresa") & vbCrLf & vbCrLf
                    Mensaje = Mensaje & emi.Rows(0)("Direccion") & vbCrLf
                    Mensaje = Mensaje & emi.Rows(0)("CodPostal") & " " & emi.Rows(0)("Poblacion") & " (" & emi.Rows(0)("Provincia") & ")" & vbCrLf
                    Mensaje = Mensaje & "Teléfono: " & emi.Rows(0)("Telefono") & vbCrLf
                    Mensaje = Mensaje & "Fax: " & emi.Rows(0)("Fax") & vbCrLf
                    Mensaje = Mensaje & "Mail: " & emi.Rows(0)("EMail")
                    frmSendMail.Mensaje = Mensaje

                    Dim optMail As New MailOptionsInfo
                    Dim data As New DataCorreos(EntityName, ExpertisApp.Token.UserID)
                    ' SMTP settings are loaded for this entity and user before the dialog; the
                    ' password form later works on this same object.
                    optMail.SmtpServerConfig = ExpertisApp.ExecuteTask(Of DataCorreos, SmtpServerInfo)(AddressOf Business.General.Correos.LoadSmtpServerInfo, data)

                    ' Grows by one per row while ReDim Preserve extends Mails, so three checked
                    ' rows give Mails indices 0, 1 and 2.
                    Dim IndiceMails As Integer = 0

                    If frmSendMail.ShowDialog() = Windows.Forms.DialogResult.OK Then

                        For Each dr As DataRow In dt.Rows
                            ' Any earlier PDF for this NIF is removed before the new export is
                            ' written.
                            If IO.File.Exists(ExpertisApp.Path() & "\RptGenerarCartas347-" & dr("NIFDeclarado") & ".pdf") Then
                                System.IO.File.Delete(ExpertisApp.Path() & "\RptGenerarCartas347-" & dr("NIFDeclarado") & ".pdf")
                            End If

                            Dim rpt As Report = New Report("GENCARTA347")
                            rpt.ExportOptions.ExportType = ReportExportDestinationType.Disk
                            rpt.ExportOptions.FormatType = ReportExportFormatType.PortableDocFormat
                            rpt.ExportOptions.ExportToDiskFile.DiskFileName = ExpertisApp.Path() & "\RptGenerarCartas347-" & dr("NIFDeclarado")
                            Dim dtNew As New DataTable
                            ' Clone copies only the schema; importing the single row makes each
                            ' report hold exactly one letter.
                            dtNew = dt.Clone
                            dtNew.ImportRow(dr)

                            rpt.DataSource = dtNew
                            ExpertisApp.OpenReport(rpt)

                            Dim Fichero As String = ExpertisApp.Path() & "\RptGenerarCartas347-" & dr("NIFDeclarado") & ".pdf"

                            ReDim Preserve optMail.Mails(IndiceMails)
                            optMail.Mails(IndiceMails) = New EmailInfo
                            optMail.Mails(IndiceMails).Email = CStr(dr("Email"))
                            ' Subject and message are read back from the dialog after it closes,
                            ' not from the defaults built above.
                            optMail.Mails(IndiceMails).Asunto = frmSendMail.Asunto
                            optMail.Mails(IndiceMails).Mensaje = frmSendMail.Mensaje
                            optMail.Mails(IndiceMails).FicheroAdjunto = Fichero

                            IndiceMails += 1
                        Next

                        ' The mails are sent only after this credentials dialog returns OK.
                        Dim frm As New FrmPassword
                        frm.DatosInfo = optMail.SmtpServerConfig
                        frm.Text = "Introduzca Usuario y Contraseña de la cuenta de correo"
                        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then

                            Dim mlProcess As LogProcess = FactElecCorreo.Correos.SendMail(optMail)
                            ' The log from sending is handed to TratarMailLog before the temporary
                            ' files are removed.
                            FactElecCorreo.Correos.TratarMailLog(mlProcess)

                            'BORRAR FICHEROS TEMPORALES
                            For Each mail As EmailInfo In optMail.Mails
                                ' Removes each exported attachment once sending has been
                                ' attempted.
                                If IO.File.Exists(mail.FicheroAdjunto) Then
                                    System.IO.File.Delete(mail.FicheroAdjunto)
                                End If
                            Next

                        Else
                            ExpertisApp.GenerateMessage("Se canceló el proceso.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If

                    Else
                        ExpertisApp.GenerateMessage("Se canceló el proceso.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If




                End If
            Else
                ' The wording depends on which tab supplied the rows; both flags stay False when
                ' nothing was checked, so no Email message appears then.
                If blnClientes Then
                    ExpertisApp.GenerateMessage("Revisa que todos los clientes seleccionadas tengan Email.")
                End If

                If blnProveedores Then
                    ExpertisApp.GenerateMessage("Revisa que todos los proveedores seleccionadas tengan Email.")
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' GetData runs first; the active tab's table, if not Nothing, is then made the primary object,
    ''' filtered by its NIF box, given a check column and bound.
    ''' </summary>
    Protected Overridable Sub CIMntoGenerarCartas347_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        GetData()

        Dim key As String = Tab1.SelectedTab.Key
        If key = "Principal" Then
            If Not MDtClientes Is Nothing Then
                Me.SetCIPrimaryObject(Me.GridClientes, False)

                Dim flt As New Filter
                If Length(Me.advCliente.Value) > 0 Then
                    flt.Add("NIFDeclarado", Me.advCliente.Value)
                End If

                If flt.Count > 0 Then
                    ' The filter is applied to the DefaultView, so the table keeps all rows and an
                    ' empty NIF box clears any earlier filter.
                    MDtClientes.DefaultView.RowFilter = flt.Compose(New AdoFilterComposer)
                Else
                    MDtClientes.DefaultView.RowFilter = String.Empty
                End If

                ' The check column is added only once, so repeated queries on the same table do
                ' not add it again.
                If Not MDtClientes.Columns.Contains("Expertis.CheckValue") Then Me.GridClientes.AddCheckColumnToDataSource(MDtClientes, Nothing)

                Me.GridClientes.DataSource = MDtClientes
                BindEditEvents(MDtClientes)
            End If
        ElseIf key = "Secundario" Then
            If Not MDtProveedores Is Nothing Then
                Me.SetCIPrimaryObject(Me.GridProveedores, False)

                Dim flt As New Filter
                If Length(Me.AdvProveedor.Value) > 0 Then
                    flt.Add("NIFDeclarado", Me.AdvProveedor.Value)
                End If

                If flt.Count > 0 Then
                    MDtProveedores.DefaultView.RowFilter = flt.Compose(New AdoFilterComposer)
                Else
                    MDtProveedores.DefaultView.RowFilter = String.Empty
                End If

                If Not MDtProveedores.Columns.Contains("Expertis.CheckValue") Then Me.GridProveedores.AddCheckColumnToDataSource(MDtProveedores, Nothing)

                Me.GridProveedores.DataSource = MDtProveedores
                BindEditEvents(MDtProveedores)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The printed report uses only the checked rows of the active tab; with none checked the print
    ''' is cancelled.
    ''' </summary>
    Protected Overridable Sub CIMntoGenerarCartas347_SetReportDataSource(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportDataSourceEventArgs) Handles Me.SetReportDataSource
        Dim key As String = Tab1.SelectedTab.Key
        If key = "Principal" Then
            Dim dt As New DataTable
            dt = GridClientes.CheckedRecords
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                e.DataSource = dt
            Else
                ExpertisApp.GenerateMessage("No hay ningún Cliente seleccionado.")
                e.Cancel = True
            End If

        ElseIf key = "Secundario" Then
            Dim dt As New DataTable
            dt = GridProveedores.CheckedRecords
            If dt IsNot Nothing AndAlso dt.Rows.Count > 0 Then
                e.DataSource = dt
            Else
                ExpertisApp.GenerateMessage("No hay ningún Proveedor seleccionado.")
                e.Cancel = True
            End If
        End If
    End Sub

    Protected Overridable Sub GridClientes_CheckingRecord(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.CheckingEventArgs) Handles GridClientes.CheckingRecord
        ' Only checking is blocked for rows without an Identificador; unchecking is always
        ' allowed.
        If e.CheckState = CheckStates.Checked AndAlso IsDBNull(e.Row.Cells("Identificador").Value) Then
            e.Cancel = True
        End If
    End Sub
    Protected Overridable Sub GridProveedores_CheckingRecord(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.CheckingEventArgs) Handles GridProveedores.CheckingRecord
        If e.CheckState = CheckStates.Checked AndAlso IsDBNull(e.Row.Cells("Identificador").Value) Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Dropping both tables keeps QueryExecuting from rebinding rows loaded for the previous model.
    ''' </summary>
    Private Sub AdvIDTipoFichero_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvIDTipoFichero.SelectionChanged
        MDtClientes = Nothing
        MDtProveedores = Nothing
    End Sub

    Protected Overridable Sub AdvIDTipoFichero_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDTipoFichero.SetPredefinedFilter
        ' Matches 347 anywhere in IDModelo, while GetModeloInit only takes models that start with
        ' 347.
        e.Filter.Add(New LikeFilterItem("IDModelo", "*347*"))
    End Sub

    Protected Overridable Sub CargarComboDeclaraciones()
        ' The list holds six years in descending order: if the current year is Y, the rows are Y,
        ' Y-1, down to Y-5.
        Dim nAnioActual As Integer = Year(Today)
        Dim dt As New DataTable
        dt.Columns.Add("Anio", GetType(Integer))
        For i As Integer = nAnioActual To nAnioActual - 5 Step -1
            Dim dr As DataRow = dt.NewRow
            dr("Anio") = i
            dt.Rows.Add(dr)
        Next
        cboAnioDeclaracion.DataSource = dt
        ' Builds the dropdown's columns from the single Anio column of the new table.
        cboAnioDeclaracion.DropDownList.RetrieveStructure()

    End Sub


    Protected Overridable Sub Grids_EditingCell(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridClientes.EditingCell, GridProveedores.EditingCell
        ' Every cell except the check column refuses editing, so the grids can only be used to
        ' select rows.
        If e.Column.Key <> "Expertis.Check" Then e.Cancel = True
    End Sub

End Class
