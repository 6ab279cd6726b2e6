' Lists purchase orders and lets the user email each checked order's PDF to its supplier or flag
' the orders as sent without mailing. Load registers the actions, fills the sent combo and sets it
' to No. QueryExecuting turns the search fields into the grid filter. Both actions finish by
' unchecking the grid and calling Execute, so the reloaded rows show the new PedidoEnviado values.
' Option Compare Text makes this file's string comparisons ignore case, including the NPedido
' match in EnviarMail.
Option Compare Text

#Region " Imports "

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Application.ERP.FactElecCorreo
Imports Files = System.IO

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business
Imports System.Windows.Forms

#End Region

Public Class MntoPrintPC

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
    End Sub

    Protected Overridable Sub LoadFormActions()
        ' The mail action goes through a confirmation and EnviarMail, while the mark action only
        ' updates the selected orders.
        Me.FormActions.Add("Enviar Mail", AddressOf AccionEnviarCorreo, ExpertisApp.GetIcon("mail.ico", Nothing))
        Me.AddSeparator()
        Me.FormActions.Add("Marcar como Enviado", AddressOf AccionMarcarEnviado, ExpertisApp.GetIcon("check2.ico", Nothing))
    End Sub
    ''' <summary>
    ''' Needs at least one checked row; after the Yes answer the whole CheckedRecords table goes to
    ''' EnviarMail, and the grid is reloaded afterwards so sent flags appear.
    ''' </summary>
    Private Sub AccionEnviarCorreo()
        If Grid.CheckedRecordsCount > 0 Then
            If ExpertisApp.GenerateMessage("Se procederá al envío masivo de mails de las líneas seleccionadas y que tengan un correo configurado en su dirección de envío. ¿Desea continuar?", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) = DialogResult.Yes Then
                Me.Cursor = Cursors.WaitCursor
                EnviarMail(Grid.CheckedRecords)
                Grid.UnCheckAllRecords()
                Execute()
                Me.Cursor = Cursors.Default
            End If
        Else
            ExpertisApp.GenerateMessage("Debe seleccionar alguna línea.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Collects IDPedido from every checked row and passes the array to
    ''' PedidoCompraCabecera.PedidoEnviadoEmail through ExecuteTask; no report or mail is produced
    ''' here.
    ''' </summary>
    Private Sub AccionMarcarEnviado()
        If Grid.CheckedRecordsCount > 0 Then
            Me.Cursor = Cursors.WaitCursor

            Dim pFicherosProcesados As Object()

            pFicherosProcesados = New Object() {}
            For Each dr As DataRow In Grid.CheckedRecords.Rows
                ' The array starts empty, so UBound is -1 and each pass grows it by one slot:
                ' three checked rows give indices 0 to 2.
                ReDim Preserve pFicherosProcesados(UBound(pFicherosProcesados) + 1)
                pFicherosProcesados(UBound(pFicherosProcesados)) = dr("IDPedido")

            Next
            ExpertisApp.ExecuteTask(Of Object())(AddressOf PedidoCompraCabecera.PedidoEnviadoEmail, pFicherosProcesados)
            Grid.UnCheckAllRecords()
            Me.Cursor = Cursors.Default
            Execute()
        Else
            ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Protected Overridable Sub LoadGridActions()
        Grid.Actions.Add("Abrir Pedido", AddressOf AccionAbrirPedido, ExpertisApp.GetIcon("xComprasObra.ico", Nothing))
        Grid.Actions.Add("Abrir Proveedor", AddressOf AccionAbrirProveedor, ExpertisApp.GetIcon("xProveedores.ico", Nothing))
    End Sub
    ''' <summary>
    ''' Any open MPEDC form is closed first so the form opens again filtered to the current row's
    ''' IDPedido.
    ''' </summary>
    Protected Overridable Sub AccionAbrirPedido()
        If ExpertisApp.IsFormOpen("MPEDC") Then ExpertisApp.CloseForm("MPEDC")
        ExpertisApp.OpenForm("MPEDC", New Cyrinex.Expertis.Engine.FilterItem("IDPedido", FilterOperator.Equal, Grid.GetValue("IDPedido")), Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Same close-then-open pattern as for orders, filtering MPROV by the current row's
    ''' IDProveedor.
    ''' </summary>
    Protected Overridable Sub AccionAbrirProveedor()
        If ExpertisApp.IsFormOpen("MPROV") Then ExpertisApp.CloseForm("MPROV")
        ExpertisApp.OpenForm("MPROV", New Cyrinex.Expertis.Engine.FilterItem("IDProveedor", FilterOperator.Equal, Grid.GetValue("IDProveedor")), Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' For each line with an email, exports a PDF of the order and queues a mail. It then shows the
    ''' compose dialog and the password dialog, sends, flags sent orders, saves them and deletes the
    ''' generated PDFs.
    ''' </summary>
    Public Sub EnviarMail(ByVal dtLineas As DataTable)

        Dim MailOptions As MailOptionsInfo = New MailOptionsInfo()
        Dim i As Integer = 0
        ' Gets one IDPedido item per mailed line, joined with Or, so it later reloads exactly
        ' those orders; its Count is also the number of queued mails.
        Dim Filter As New Filter(FilterUnionOperator.Or)
        Dim IDproveedor As String

        For Each drLinea As DataRow In dtLineas.Select()
            'Obtener los datos para mandar los mails
            Dim PedidoCabecera As New PedidoCompraCabecera
            ' Read for every line, even ones without an email, because it becomes the report's
            ' auxiliary data source.
            Dim dtPedido As DataTable = PedidoCabecera.SelOnPrimaryKey(drLinea("IDPedido"))

            ' Lines with no EMail are skipped entirely: no PDF, no mail entry, no filter item.
            If Length(drLinea("EMail")) > 0 Then
                IDproveedor = drLinea("IDProveedor")
                Filter.Add(New NumberFilterItem("IDPedido", drLinea("IDPedido")))

                ' i is the next free mail slot, so Mails always has i+1 entries here; after three
                ' mailable lines its length is 3.
                ReDim Preserve MailOptions.Mails(i)
                ' The file name is ExpertisApp.Path plus RptPedidoCompra-NPedido-IDProveedor.pdf,
                ' for example RptPedidoCompra-123-P01.pdf; any existing copy is removed before
                ' exporting.
                If Files.File.Exists(ExpertisApp.Path + "\RptPedidoCompra-" & drLinea("NPedido") & "-" & IDproveedor & ".pdf") Then Files.File.Delete(ExpertisApp.Path + "\RptPedidoCompra-" & drLinea("NPedido") & "-" & IDproveedor & ".pdf")

                ' Report LPED is fed the order header table, linked by IDPedido with one copy, and
                ' filtered to this line's NPedido and IDProveedor.
                Dim newReport As New Report("LPED")
                Dim pAuxiliarTable As New ReportAuxiliarTable("PedidoCompraCabecera")
                pAuxiliarTable.Settings.CopiesDefaultvalue = 1
                pAuxiliarTable.Settings.LinkField = "IDPedido"

                pAuxiliarTable.DataSource = dtPedido
                newReport.DataSource = pAuxiliarTable
                Dim Filtro As Filter = New Filter()
                Filtro.Add("NPedido", FilterOperator.Equal, drLinea("NPedido"))
                Filtro.Add("IDProveedor", FilterOperator.Equal, IDproveedor)
                newReport.Filter.Add(Filtro)
                newReport.ExportOptions.ExportType = ReportExportDestinationType.DiskFile
                newReport.ExportOptions.FormatType = ReportExportFormatType.PortableDocFormat
                ' The disk name has no extension, while the attachment path set below adds .pdf to
                ' the same base name.
                newReport.ExportOptions.ExportToDiskFile.DiskFileName = ExpertisApp.Path + "\RptPedidoCompra-" & drLinea("NPedido") & "-" & IDproveedor
                ExpertisApp.OpenReport(newReport)

                MailOptions.Mails(i) = New EmailInfo()
                MailOptions.Mails(i).Email = drLinea("EMail")
                MailOptions.Mails(i).FicheroAdjunto = ExpertisApp.Path + "\RptPedidoCompra-" & drLinea("NPedido") & "-" & IDproveedor & ".pdf"
                i = i + 1
            End If
        Next

        ' Zero means no checked line had an email, which leads to the error message at the end.
        If Filter.Count > 0 Then
            Dim frm As New frmSendMail
            ' Company data supplies the signature; Rows(0) is read without a check, so at least
            ' one row is required.
            Dim dtDatosEmpresa As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf DatosEmpresa.FilterSinLogos, Nothing)

            ' The To field is editable only when a single order is mailed, since only then is the
            ' edited address copied back into the mail.
            frm.EditarPara = IIf(Filter.Count = 1, True, False)
            frm.Asunto = "Petición de Compra"
            frm.VerAdjunto = True

            Dim strMessage As String = "Estimados Sres," & vbCrLf & vbCrLf

            strMessage = strMessage & "Adjuntamos Pedido de Compra." & vbCrLf & vbCrLf
            strMessage = strMessage & "Saludos Cordiales." & vbCrLf
            strMessage = strMessage & dtDatosEmpresa.Rows(0)("DescEmpresa") & vbCrLf & vbCrLf
            strMessage = strMessage & dtDatosEmpresa.Rows(0)("Direccion") & vbCrLf
            strMessage = strMessage & dtDatosEmpresa.Rows(0)("CodPostal") & " " & dtDatosEmpresa.Rows(0)("Poblacion") & " (" & dtDatosEmpresa.Rows(0)("Provincia") & ")" & vbCrLf
            strMessage = strMessage & "Teléfono: " & dtDatosEmpresa.Rows(0)("Telefono") & vbCrLf
            strMessage = strMessage & "Fax: " & dtDatosEmpresa.Rows(0)("Fax") & vbCrLf
            strMessage = strMessage & "Mail: " & dtDatosEmpresa.Rows(0)("EMail")

            frm.Mensaje = strMessage

            frm.fData = MailOptions
            For Each mail As EmailInfo In MailOptions.Mails
                frm.Para = frm.Para & mail.Email & ";"
            Next

            If frm.ShowDialog() = DialogResult.OK Then
                'para poder cargar el password
                Dim strConfigPassword As New FrmPassword
                ' SMTP settings are loaded only after the compose dialog is accepted, then handed
                ' to the password form for the user to complete.
                Dim dataCorreo As New Business.General.Correos.DataCorreos("PedidoCompraCabecera", ExpertisApp.Token.UserID)

                'Cargar los datos del correo
                MailOptions.SmtpServerConfig = ExpertisApp.ExecuteTask(Of Business.General.Correos.DataCorreos, SmtpServerInfo)(AddressOf Business.General.Correos.LoadSmtpServerInfo, dataCorreo)
                strConfigPassword.DatosInfo = MailOptions.SmtpServerConfig
                strConfigPassword.Text = "Introduzca Usuario y Contraseña de la cuenta de correo"

                ' An extra attachment chosen in the dialog is appended, after ";", to every queued
                ' mail, not just the first.
                If Length(frm.Adjunto) > 0 Then
                    For Each mail As EmailInfo In MailOptions.Mails
                        mail.FicheroAdjunto = mail.FicheroAdjunto & ";" & frm.Adjunto
                    Next
                End If

                'Si solo se ha seleccionado uno se le actualiza el correo
                If Filter.Count = 1 Then
                    ' With one order, the dialog's To, CC and BCC replace that mail's values; CC
                    ' and BCC change only when they are non-empty.
                    MailOptions.Mails(0).Email = frm.Para
                    If Length(frm.ParaCC) > 0 Then
                        MailOptions.Mails(0).EMailsCC = frm.ParaCC
                    End If

                    If Length(frm.ParaCCO) > 0 Then
                        MailOptions.Mails(0).EMailsCCO = frm.ParaCCO
                    End If
                End If

                If strConfigPassword.ShowDialog() = DialogResult.OK Then

                    ' The returned log drives the rest: CreatedElements and Errors decide which
                    ' orders get PedidoEnviado.
                    Dim logProceso As LogProcess = FactElecCorreo.Correos.SendMail(MailOptions)
                    FactElecCorreo.Correos.TratarMailLog(logProceso)
                    Dim PedidoCompra As New PedidoCompraCabecera
                    ' Reloads the mailed orders through the Or filter so their PedidoEnviado flags
                    ' can be set and saved.
                    Dim dtPedidoCompra As DataTable = PedidoCompra.Filter(Filter, Nothing, Nothing)
                    If Not dtPedidoCompra Is Nothing AndAlso dtPedidoCompra.Rows.Count > 0 Then
                        ' Mixed result: each created element's ExtraInfo is split on "-", and its
                        ' second part is compared to NPedido, so ExtraInfo must hold at least one
                        ' "-".
                        If (logProceso.CreatedElements.Length > 0 AndAlso logProceso.Errors.Length > 0) Then
                            For Each item As CreateElement In logProceso.CreatedElements
                                Dim datMail() As String = item.ExtraInfo.ToString.Split("-")
                                For Each CambiosEnviado As DataRow In dtPedidoCompra.Select
                                    If CambiosEnviado("NPedido") = datMail(1) Then
                                        CambiosEnviado("PedidoEnviado") = True
                                    End If
                                Next
                            Next
                            'Codigo para mostrar un mensaje al usuario sobre los e-mails que ha podido mandar y cuáles no

                            If MailOptions.Mails.Length <> dtLineas.Rows.Count Then
                                ExpertisApp.GenerateMessage("Proceso finalizado. Sólo se han enviado a Proveedores que tienen definido el e-mail.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            ElseIf dtPedidoCompra.Rows.Count <> logProceso.CreatedElements.Length Then
                                ' Reached only when every checked line had an email, for example 3
                                ' checked and 3 mails; fewer created elements than reloaded orders
                                ' means some sends failed.
                                ExpertisApp.GenerateMessage("Proceso finalizado. Algunos pedidos no han podido enviarse.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Else
                                ExpertisApp.GenerateMessage("Proceso finalizado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        ElseIf logProceso.Errors.Length = 0 Then
                            ' No errors, so every reloaded order is flagged as sent.
                            For Each CambiosEnviado As DataRow In dtPedidoCompra.Select
                                CambiosEnviado("PedidoEnviado") = True
                            Next

                            'Codigo para mostrar un mensaje al usuario sobre los e-mails que ha podido mandar y cuáles no
                            If MailOptions.Mails.Length <> dtLineas.Rows.Count Then
                                ExpertisApp.GenerateMessage("Proceso finalizado. Sólo se han enviado a Proveedores que tienen definido el e-mail.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Else
                                ExpertisApp.GenerateMessage("Proceso finalizado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            End If
                        Else
                            ' Errors and no created elements: nothing is flagged, but Update still
                            ' runs below.
                            ExpertisApp.GenerateMessage("El proceso de envio de emails ha fallado.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End If
                    End If
                    ' Saves the PedidoEnviado changes; this runs after any of the three outcomes
                    ' once the password dialog was accepted.
                    PedidoCompra.Update(dtPedidoCompra)
                Else

                    ExpertisApp.GenerateMessage("Se canceló el proceso.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                strConfigPassword.Dispose()
                Dim strFiles() As String
                'Borrar ficheros que se han quedado en la carpeta
                strFiles = Files.Directory.GetFiles(ExpertisApp.Path, "RptPedidoCompra-*.pdf")
                For Each strFile As String In strFiles
                    Files.File.Delete(strFile)
                Next strFile
            Else
                ' If the compose dialog is cancelled, the exported PDFs stay until a later run
                ' deletes them.
                ExpertisApp.GenerateMessage("Se canceló el proceso.", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            frm.Dispose()

        Else
            ExpertisApp.GenerateMessage("No se ha configurado el e-mail en la dirección de envío del Proveedor asociada al Pedido o, en su defecto, en la ficha del Proveedor.", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    ''' <summary>
    ''' Clearing the filter puts the sent combo back to No, as on load.
    ''' </summary>
    Private Sub MntoPrintPC_FilterCleared(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        DefaultListValues()
    End Sub

    ''' <summary>
    ''' LoadEnums runs before DefaultListValues, so the combo already has its enum source when it is
    ''' set to No.
    ''' </summary>
    Protected Overridable Sub MntoPrintPC_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadFormActions()
        LoadGridActions()
        LoadEnums()
        DefaultListValues()
    End Sub

    Protected Overridable Sub LoadEnums()
        cboEnviado.DataSource = New Cyrinex.Expertis.Engine.UI.EnumData("enumBoolean")
    End Sub

    Protected Overridable Sub DefaultListValues()
        cboEnviado.Value = BusinessEnum.enumBoolean.No
    End Sub

    ''' <summary>
    ''' Each search field adds one condition; the range fields add a pair on NPedido and on
    ''' FechaPedido.
    ''' </summary>
    Protected Overridable Sub MntoPrintPC_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        e.Filter.Add("IDProveedor", FilterOperator.Equal, FwiIdProveedor.Text, FilterType.Text)
        e.Filter.Add("NPedido", FilterOperator.GreaterThanOrEqual, FwiPedidoDesde.Text, FilterType.Text)
        e.Filter.Add("NPedido", FilterOperator.LessThanOrEqual, FwiPedidoHasta.Text, FilterType.Text)
        e.Filter.Add("FechaPedido", FilterOperator.GreaterThanOrEqual, FwiFechaDesde.Text, FilterType.Date)
        e.Filter.Add("FechaPedido", FilterOperator.LessThanOrEqual, FwiFechaHasta.Text, FilterType.Date)
        e.Filter.Add("IDTipoCompra", FilterOperator.Equal, FwITCompra.Text, FilterType.Text)
        e.Filter.Add("IDContador", FilterOperator.Equal, FwiContador.Text, FilterType.Text)

        If cboEnviado.Value <> BusinessEnum.enumBoolean.Todos Then

            e.Filter.Add("PedidoEnviado", FilterOperator.Equal, (cboEnviado.Value = BusinessEnum.enumBoolean.Si), FilterType.Boolean)
        End If
    End Sub

    ''' <summary>
    ''' Checking a row sets cantidadmarca1 to 1, the column the report uses as its copies source.
    ''' </summary>
    Protected Overridable Sub MntoPrintPC_CheckingRecord(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.CheckingEventArgs) Handles Me.CheckingRecord
        If e.CheckState = CheckStates.Cheked Then
            e.Row.Cells("cantidadmarca1").Value = 1
        End If
    End Sub


    Protected Overridable Sub MntoPrintPC_SetReportDataSource(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportDataSourceEventArgs) Handles Me.SetReportDataSource
        ' Printed copies per order come from the CantidadMarca1 column of each row.
        e.AuxiliarTableSettings.CopiesSource = "CantidadMarca1"
    End Sub

    ''' <summary>
    ''' Limits the counter lookup to counters whose Entidad equals the grid's entity name.
    ''' </summary>
    Protected Overridable Sub FwiContador_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles FwiContador.SetPredefinedFilter
        e.Filter.Add("Entidad", FilterOperator.Equal, Grid.EntityName, FilterType.Text)
    End Sub
End Class
