' Lists sales delivery notes through filter fields and lets the user print or email the checked
' rows. On load the form registers its toolbar and grid actions, fills the enum lists and sets the
' default filter, and the query handler turns the filter fields into conditions. Printing splits
' the checked rows by AlbaranValorado into an "AVNOVAL" report and an "AV" report. Emailing first
' requires every checked row to have an Email, then loads the SMTP settings and lets the user edit
' them in a password form. It then runs EnviarMails behind a progress form; EnviarMails exports
' one PDF per note, sends all the mails in one call and deletes the PDFs.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Application.ERP.FactElecCorreo

Public Class MntoPrintAV
   Inherits Cyrinex.Expertis.Engine.UI.CIMnto

   ''' <summary>
   ''' Has the same signature as EnviarMails, so the progress form can start it; the object array
   ''' passed with it must keep the order Data, then dvMarcados.
   ''' </summary>
   Private Delegate Function EnviarMailsAlbaranes(ByVal Data As Cyrinex.Expertis.Business.General.MailOptionsInfo, ByVal dvMarcados As DataView) As Cyrinex.Expertis.Business.General.LogProcess

#Region " Windows Form Designer generated code "

   Public Sub New()
      MyBase.New()

      'El Diseñador de Windows Forms requiere esta llamada.
      InitializeComponent()

      'Agregar cualquier inicialización después de la llamada a InitializeComponent()

   End Sub

#End Region

   ''' <summary>
   ''' Runs from the Load handler; the separator splits printing from mailing in the Actions bar.
   ''' </summary>
   Protected Overridable Sub LoadToolbarActions()

      ' Acciones de formulario, aparecen en la barra Acciones (FormActions de la barra).
      ' No pueden tener imagen ni tool tips
      FormActions.Add("Imprimir Albarán", New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf AccionImprimir))
      AddSeparator()
      FormActions.Add("Enviar Mail", New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf AccionEnviarCorreo))

   End Sub

   ''' <summary>
   ''' Both actions read their key from the grid's current row through Grid.GetValue.
   ''' </summary>
   Protected Overridable Sub LoadGridActions()
      ' Acciones del grid
      ' Nombre, método, imagen y tooltips

      Grid.Actions.Add("Abrir Cliente", New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf AccionAbrirCliente), Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xClientes.ico"))

      Grid.Actions.Add("Abrir Albaran", New Cyrinex.Expertis.Engine.UI.ActionProcedure(AddressOf AccionAbrirAlbaran), _
                       Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("xAlbaranesVenta.ico"))
   End Sub

   Protected Overridable Sub AccionAbrirCliente()

      ' Closes an open client form first, so the form opened next carries the filter for this
      ' row's client.
      If Engine.UI.ExpertisApp.IsFormOpen("MCLIENTE") Then Engine.UI.ExpertisApp.CloseForm("MCLIENTE")
      Engine.UI.ExpertisApp.OpenForm("MCLIENTE", New FilterItem("IDCliente", FilterOperator.Equal, Grid.GetValue("IDCliente")))

   End Sub

   Protected Overridable Sub AccionAbrirAlbaran()

      ' As with the client form, an open delivery note form is closed first so the new one opens
      ' filtered to this row's note.
      If Engine.UI.ExpertisApp.IsFormOpen("MALB") Then Engine.UI.ExpertisApp.CloseForm("MALB")
      Engine.UI.ExpertisApp.OpenForm("MALB", New FilterItem("IDAlbaran", FilterOperator.Equal, Grid.GetValue("IDAlbaran")))

   End Sub

   Protected Overridable Sub LoadEnums()

      UI.EnumData.PopulateValueList("enumavcEstadoFactura", Grid.Columns("Estado"))
      Me.FwiValorado.DataSource = New UI.EnumData("enumBoolean")

   End Sub


   Protected Overridable Sub LoadInitFilterCriteria()

      Me.FwiValorado.Value = enumBoolean.Todos

   End Sub

   Protected Overridable Sub AccionImprimir()

      Dim RowsNoValorados() As DataRow
      Dim rowsValorados() As DataRow
      Dim dtMarcados As DataTable
      Dim reportValorado As Engine.UI.Report
      Dim reportNoValorado As Engine.UI.Report

      Try

         ' With nothing checked, only a warning is shown and no report is built.
         If Grid.CheckedRecordsCount > 0 Then
            Me.Cursor = Cursors.WaitCursor
            dtMarcados = Me.Grid.CheckedRecords

            ' Uses a DataTable.Select expression. For example, with 5 checked rows of which 2 are
            ' not valued, AVNOVAL gets 2 rows and the "<>False" select below gives AV the other 3.
            RowsNoValorados = dtMarcados.Select("AlbaranValorado=False")
            If RowsNoValorados.Length > 0 Then
               reportNoValorado = New Engine.UI.Report("AVNOVAL")

               Dim auxiliarTable As New UI.ReportAuxiliarTable("AlbaranVentaCabecera")
               ' The number of copies comes from the grid's first check field, for each row.
               auxiliarTable.Settings.CopiesSource = Me.Grid.CheckFields(0)
               auxiliarTable.DataSource = RowsNoValorados
               reportNoValorado.DataSource = auxiliarTable
            End If


            rowsValorados = dtMarcados.Select("AlbaranValorado<>False")
            If rowsValorados.Length > 0 Then
               reportValorado = New Engine.UI.Report("AV")


               Dim auxiliarTable As New UI.ReportAuxiliarTable("AlbaranVentaCabecera")
               auxiliarTable.Settings.CopiesSource = Me.Grid.CheckFields(0)
               auxiliarTable.DataSource = rowsValorados
               reportValorado.DataSource = auxiliarTable
            End If

            ' A report variable stays Nothing when its group had no rows, so only the groups that
            ' have rows open a report.
            If Not IsNothing(reportNoValorado) Then
               Engine.UI.ExpertisApp.OpenReport(reportNoValorado)
            End If

            If Not IsNothing(reportValorado) Then
               Engine.UI.ExpertisApp.OpenReport(reportValorado)
            End If

            ' Reached only when no exception is thrown; after an error the rows stay checked so
            ' the user can retry.
            Me.UncheckAll.InvokeOnClick()
         Else
            Engine.UI.ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
         End If
      Catch ex As Exception
         Engine.UI.ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)
      Finally
         ' Runs on success, on error and on the empty case, so the wait cursor is always reset.
         Me.Cursor = Cursors.Default
      End Try
   End Sub


   Protected Overridable Sub AccionEnviarCorreo()

      Dim Data As Business.General.MailOptionsInfo
      Dim DvMarcados As DataView
      Dim Filtro As Engine.Filter
      Dim t As DataTable


      ' An empty grid does nothing and shows no message.
      If Grid.RowCount > 0 Then
         If Grid.CheckedRecordsCount > 0 Then

            If ExpertisApp.GenerateMessage("Se procederá al envío masivo de mails de las líneas seleccionadas y que tengan un correo configurado en su dirección de envío o en su Cliente. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

               t = Me.Grid.CheckedRecords

               DvMarcados = New DataView(t)
               Filtro = New Engine.Filter
               ' Filters the view on the Email null test. If the view keeps fewer rows than were
               ' checked, the whole send is cancelled. For example, 4 checked rows with 3 kept
               ' cancels the send, so no mail goes out.
               Filtro.Add(New IsNullFilterItem("Email", False))

               DvMarcados.RowFilter = Filtro.Compose(New Engine.AdoFilterComposer)
               If DvMarcados.Count = t.Rows.Count Then
                  Dim frm As FrmPassword

                  Data = New MailOptionsInfo
                  Dim d As New Business.General.Correos.DataCorreos(EntityName, Engine.UI.ExpertisApp.Token.UserID)
                  ' Loads the SMTP settings for this form's entity and the current user before the
                  ' password form is shown.
                  Data.SmtpServerConfig = Engine.UI.ExpertisApp.ExecuteTask(Of Business.General.Correos.DataCorreos, Business.General.SmtpServerInfo)(AddressOf Business.General.Correos.LoadSmtpServerInfo, d)

                  frm = New FrmPassword
                  frm.Text = "Introduzca Contraseña/Usuario"
                  ' The form starts from the loaded settings. On OK, its DatosInfo replaces them,
                  ' so whatever the user entered there is what the send uses.
                  frm.DatosInfo = Data.SmtpServerConfig

                  If frm.ShowDialog = DialogResult.OK Then

                     Data.SmtpServerConfig = frm.DatosInfo

                     ' The progress form runs EnviarMails with Data and the filtered view. The
                     ' LogProcess it returns is passed on to TratarMailLog.
                     Dim Log As LogProcess = New Cyrinex.Expertis.Application.ERP.CommonClasses.FrmProgresoProceso() _
                                 .Start(New EnviarMailsAlbaranes(AddressOf EnviarMails), New Object() {Data, DvMarcados}, _
                                        "Los correos se están enviando, el proceso tardará unos minutos.", "Proceso de Envío de Correos")
                     FactElecCorreo.Correos.TratarMailLog(Log)
                  End If
                  ' Runs whether or not the password form was accepted, so cancelling there also
                  ' clears the checks.
                  Me.UncheckAll.InvokeOnClick()
               Else
                  Engine.UI.ExpertisApp.GenerateMessage("Algunas líneas seleccionadas no tienen un mail asociado. Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
               End If
            End If
         Else
            Engine.UI.ExpertisApp.GenerateMessage("Debe seleccionar alguna línea.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
         End If
      End If

   End Sub

   Protected Overridable Function EnviarMails(ByVal Data As Cyrinex.Expertis.Business.General.MailOptionsInfo, ByVal dvMarcados As DataView) As Cyrinex.Expertis.Business.General.LogProcess

      Dim cont As Integer = 0
      Dim dtTemp As DataTable
      Dim dtEmpresa As DataTable

      ' An empty copy of the grid table's schema. It holds one row at a time, so each exported PDF
      ' contains exactly one delivery note.
      dtTemp = CType(Me.Grid.DataSource, DataTable).Clone

      ' Only the first row of the company data is used, for the subject and the body. An empty
      ' result would fail at Rows(0) for the first mail.
      dtEmpresa = Engine.UI.ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Business.Negocio.DatosEmpresa.FilterSinLogos, Nothing)

      For Each dvr As DataRowView In dvMarcados

         ' Grows Mails by one slot per row, keeping earlier entries; after n rows it holds indices
         ' 0 to n-1.
         ReDim Preserve Data.Mails(cont)

         Data.Mails(cont) = New CyriNex.Expertis.Business.General.EmailInfo
         Data.Mails(cont).Email = dvr.Row("Email")
         ' For note 1045 and client ACME, the subject reads "Albarán: 1045 / ACME / Emitida por: "
         ' followed by the company's DescEmpresa.
         Data.Mails(cont).Asunto = "Albarán: " & dvr("NAlbaran") & " / " & dvr("RazonSocial") & " / Emitida por: " & dtEmpresa.Rows(0)("DescEmpresa")

         ' The body is the same for every recipient. It carries only company fields (name,
         ' address, phone, fax, mail) and nothing from the delivery note.
         Dim Cuerpo As String = "Estimado Cliente," & ControlChars.NewLine & ControlChars.NewLine
         Cuerpo &= "Adjunto a este correo encontrará un nuevo documento de albarán enviado por parte de " & dtEmpresa.Rows(0)("DescEmpresa") & ControlChars.NewLine & ControlChars.NewLine & ControlChars.NewLine
         Cuerpo &= "Saludos Cordiales." & ControlChars.NewLine
         Cuerpo &= dtEmpresa.Rows(0)("DescEmpresa") & ControlChars.NewLine & ControlChars.NewLine

         Cuerpo &= dtEmpresa.Rows(0)("Direccion") & ControlChars.NewLine
         Cuerpo &= dtEmpresa.Rows(0)("CodPostal") & " " & dtEmpresa.Rows(0)("Poblacion") & " (" & dtEmpresa.Rows(0)("Provincia") & ")" & ControlChars.NewLine
         Cuerpo &= "Teléfono: " & dtEmpresa.Rows(0)("Telefono") & ControlChars.NewLine
         Cuerpo &= "Fax: " & dtEmpresa.Rows(0)("Fax") & ControlChars.NewLine
         Cuerpo &= "Mail: " & dtEmpresa.Rows(0)("EMail")

         Data.Mails(cont).Mensaje = Cuerpo

         ' A file left from an earlier run under the note's name is removed before the export.
         System.IO.File.Delete(Engine.UI.ExpertisApp.Path & "\" & dvr("NAlbaran") & ".pdf")
         'Comprobamos si hay que imprimir con valorados o sin valorados
         If dvr.Item("AlbaranValorado") = False Then
            'En esta variable se imprime el Albarán que no tiene sus importes cargados
            Dim reporte_NoCalcE As Engine.UI.Report
            ' se crea un nuevo Report.
            reporte_NoCalcE = New Engine.UI.Report("AVNOVAL")
            ' Copies the row's values into the empty clone, so this note is the report's only
            ' data.
            dtTemp.Rows.Add(dvr.Row.ItemArray)
            Dim auxiliarTable2 As New UI.ReportAuxiliarTable("AlbaranVentaCabecera")
            auxiliarTable2.Settings.CopiesSource = Me.Grid.CheckFields(0)
            auxiliarTable2.DataSource = dtTemp
            reporte_NoCalcE.DataSource = auxiliarTable2
            reporte_NoCalcE.ExportOptions.ExportType = Engine.UI.ReportExportDestinationType.DiskFile
            ' Gives no extension; the attachment path set after the export adds ".pdf" to this
            ' same base name under the application path.
            reporte_NoCalcE.ExportOptions.ExportToDiskFile.DiskFileName = Engine.UI.ExpertisApp.Path & "\" & dvr("NAlbaran")
            reporte_NoCalcE.ExportOptions.FormatType = Engine.UI.ReportExportFormatType.PortableDocFormat

            ' The report is opened with disk-file and PDF export options, not shown for printing
            ' as AccionImprimir does.
            Engine.UI.ExpertisApp.OpenReport(reporte_NoCalcE)
         End If
         ' This test is the opposite of the previous one, so each row builds exactly one of the
         ' two reports.
         If dvr.Item("AlbaranValorado") <> False Then
            'En esta variable se imprime el Albarán que si tiene sus importes cargados
            Dim reporte_CalcE As Engine.UI.Report
            ' se crea un nuevo Report.
            reporte_CalcE = New Engine.UI.Report("AV")
            ' Same steps as the not-valued branch, but with the "AV" report.
            dtTemp.Rows.Add(dvr.Row.ItemArray)
            Dim auxiliarTable2 As New UI.ReportAuxiliarTable("AlbaranVentaCabecera")
            auxiliarTable2.Settings.CopiesSource = Me.Grid.CheckFields(0)
            auxiliarTable2.DataSource = dtTemp
            reporte_CalcE.DataSource = auxiliarTable2
            reporte_CalcE.ExportOptions.ExportType = Engine.UI.ReportExportDestinationType.DiskFile
            reporte_CalcE.ExportOptions.ExportToDiskFile.DiskFileName = Engine.UI.ExpertisApp.Path & "\" & dvr("NAlbaran")
            reporte_CalcE.ExportOptions.FormatType = Engine.UI.ReportExportFormatType.PortableDocFormat

            Engine.UI.ExpertisApp.OpenReport(reporte_CalcE)
         End If
         ' The path the mail attaches and the one deleted after sending, built as application
         ' path, note number and ".pdf".
         Data.Mails(cont).FicheroAdjunto = Engine.UI.ExpertisApp.Path & "\" & dvr("NAlbaran") & ".pdf"
         cont += 1
         ' Empties the clone so the next note's export does not include this row.
         dtTemp.Rows.Clear()
      Next

      ' All mails go out in one call, once every PDF has been exported. The files are deleted only
      ' after this returns, and only those exported above: other PDFs of the folder stay.
      EnviarMails = FactElecCorreo.Correos.SendMail(Data)

      For Each mail As Cyrinex.Expertis.Business.General.EmailInfo In Data.Mails
         System.IO.File.Delete(mail.FicheroAdjunto)
      Next

   End Function


   Protected Overridable Sub MntoPrintAV_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
      ' Skipped in the designer, where the actions and the data lookups must not run.
      If Me.DesignMode Then Return

      LoadToolbarActions()
      LoadGridActions()
      LoadEnums()

      LoadInitFilterCriteria()

   End Sub

   Protected Overridable Sub MntoPrintAV_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
      Try
         e.Filter.Add("IdCliente", FilterOperator.Equal, Me.FwiIdCliente.Text)
         e.Filter.Add("NAlbaran", FilterOperator.GreaterThanOrEqual, Me.FwiAlbaranDesde.Value)
         e.Filter.Add("NAlbaran", FilterOperator.LessThanOrEqual, Me.FwiAlbaranHasta.Value)
         e.Filter.Add("FechaAlbaran", FilterOperator.GreaterThanOrEqual, Me.FwiFechaDesde.Text, FilterType.Date)
         e.Filter.Add("FechaAlbaran", FilterOperator.LessThanOrEqual, Me.FwiFechaHasta.Text, FilterType.Date)

         If Nz(Me.FwiValorado.Value, enumBoolean.Todos) <> enumBoolean.Todos Then
            e.Filter.Add("AlbaranValorado", FilterOperator.Equal, CBool(Me.FwiValorado.Value), FilterType.Boolean)
         End If

         e.Filter.Add("IdDireccion", FilterOperator.Equal, Me.FwiIdDireccion.Value, FilterType.Numeric)
         e.Filter.Add("IdContador", FilterOperator.Equal, Me.FwiContador.Text)
      Catch ex As Exception
         ' A failure while building the filter is shown to the user and not rethrown.
         MessageBox.Show(ex.Message)
      End Try
   End Sub

   ' Evento: Executed at time to set what DataSource will be used to create Report. 
   Protected Overridable Sub MntoPrintAV_SetReportDataSource(ByVal sender As Object, ByVal e As Engine.UI.ReportDataSourceEventArgs) Handles MyBase.SetReportDataSource
      ' Tells reports generated by the base form which column gives the number of copies.
      e.AuxiliarTableSettings.CopiesSource = "NumeroCopiasAlbaranes"
   End Sub

   Protected Overridable Sub MntoPrintAV_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
      LoadInitFilterCriteria()
   End Sub

   Protected Overridable Sub MntoPrintAV_RecordStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.RecordStateChanged
      ' Whenever the state changes, Unmodified is switched to ModifiedRecord.
      If RecordsState = Engine.UI.RecordsState.Unmodified Then RecordsState = Engine.UI.RecordsState.ModifiedRecord
   End Sub

   Protected Overridable Sub FwiAlbaran_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles FwiAlbaranDesde.SetPredefinedFilter, FwiAlbaranHasta.SetPredefinedFilter
      ' When a counter is chosen, the delivery note number lookups offer only numbers from that
      ' counter.
      If Length(Me.FwiContador.Value) > 0 Then e.Filter.Add("IDContador", FilterOperator.Equal, Me.FwiContador.Value, FilterType.String)
   End Sub

   Protected Overridable Sub FwiIdDireccion_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles FwiIdDireccion.SetPredefinedFilter
      ' When a client is entered, the address lookup offers only that client's addresses.
      If Length(Me.FwiIdCliente.Value) > 0 Then e.Filter.Add(New StringFilterItem("IdCliente", Me.FwiIdCliente.Value))
   End Sub

   Protected Overridable Sub FwiContador_SetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles FwiContador.SetPredefinedFilter
      ' The counter lookup offers only counters whose Entidad matches the grid's entity.
      e.Filter.Add("Entidad", FilterOperator.Equal, Grid.EntityName, FilterType.String)
   End Sub

End Class
