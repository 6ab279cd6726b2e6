Partial Public Class ControlVentas

    ''' <summary>
    ''' The screen's start: the disconnected mode (program TPVGVDESC), the fonts, the initial layout
    ''' (families, hidden toolbar commands), the lines' actions, then the dialog that chooses the
    ''' centre, seller and till (LoadDatosIniciales), and the watch of the connection with the
    ''' server. While it runs mLoading is set (a change of connection asks nothing).
    ''' </summary>
    Private Sub ControlVentas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Me.DesignMode Then Exit Sub
        mLoading = True
        Try
            mblnTPVDESCONECTADO = (Me.ProgramInfo IsNot Nothing AndAlso Me.ProgramInfo.Alias = ALIAS_TPV_DESCONECTADO)
            LoadFonts()
            LoadDiseñoInicial()
            LoadGridActions()
            LoadDatosIniciales()
            PathsTPV = New ConnectionTPV().ReadTPVConfigFile()
            Connected = Not mblnTPVDESCONECTADO
            mConex = New ConnectionChecker
            mConex.BeginCheck()
        Finally
            mLoading = False
        End Try
    End Sub

    ''' <summary>The window comes back (from the invoice, points or lots windows): the sale shown, its mode and totals are read again.</summary>
    Private Sub ControlVentas_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        If MStTPVInfo IsNot Nothing AndAlso Me.CurrentRow IsNot Nothing AndAlso Me.MainPanel.Enabled Then NavegarFormulario()
    End Sub

    ''' <summary>A sale shown (opened, found, parked or saved): the window's mode, grid format, totals and promotions follow it.</summary>
    Private Sub ControlVentas_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        If MStTPVInfo IsNot Nothing AndAlso Me.CurrentRow IsNot Nothing Then NavegarFormulario()
    End Sub

    ''' <summary>The sale is saved only with its customer, address, seller and date (ComprobarDatos).</summary>
    Private Sub ControlVentas_RecordUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordUpdating
        If Me.CurrentRow IsNot Nothing Then ComprobarDatos(e)
    End Sub

    ''' <summary>The rules of a line work with the sale's header, dated with the sale's date (as CargarDatosVenta).</summary>
    Private Sub ControlVentas_BusinessCalling(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.BusinessCallingEventArgs) Handles Me.BusinessCalling
        If e.EntityName = GrdTPV.EntityName AndAlso Me.CurrentRow IsNot Nothing Then
            e.Data.Context = New BusinessData(Me.CurrentRow)
            e.Data.Context("Fecha") = Me.CurrentRow("FechaAlbaran")
        End If
    End Sub

    ''' <summary>The window closes: the watch of the connection with the server stops.</summary>
    Private Sub ControlVentas_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        blnObviarConexion = True
        mConex = Nothing
    End Sub

    ''' <summary>
    ''' Keys of the window: Return enters the code read (a bar code, or "3*code", "-code" for a
    ''' quantity or a return, as the till reads them) as an article of the sale; F11 opens the
    ''' quantity dialog; Escape drops the code read.
    ''' </summary>
    Private Sub ControlVentas_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            Case Keys.Return
                If Length(CodeBar) > 0 Then
                    Dim leido As DataArticuloIntro = New GestionArticuloTPV().LecturaArticuloCantidad(CodeBar)
                    CodeBar = String.Empty
                    If leido Is Nothing Then
                        ExpertisApp.GenerateMessage("El artículo no existe.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    ElseIf PnlArticulos.Enabled OrElse PnlFamilias.Enabled Then
                        MDblCantidad = leido.Cantidad
                        ProcesarArticulo(leido.CodArticulo)
                    End If
                    e.Handled = True
                End If
            Case Keys.F11
                If BtnCantidad.Enabled AndAlso Not GrdTPV.Focused Then BtnCantidad.PerformClick() : e.Handled = True
            Case Keys.Escape
                CodeBar = String.Empty
        End Select
    End Sub

    ''' <summary>The characters typed or read by the scanner outside the lines and boxes make up the code read (CodeBar).</summary>
    Private Sub ControlVentas_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        If GrdTPV.Focused OrElse TypeOf Me.ActiveControl Is System.Windows.Forms.TextBoxBase Then Exit Sub
        If Not Char.IsControl(e.KeyChar) Then
            CodeBar &= e.KeyChar
            e.Handled = True
        End If
    End Sub

    ''' <summary>A report of the sale is printed for the sale shown only.</summary>
    Private Sub ControlVentas_SetReportSelectionCriteria(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportSelectionCriteriaEventArgs) Handles Me.SetReportSelectionCriteria
        If Me.CurrentRow Is Nothing OrElse Length(Me.CurrentRow("IDAlbaran")) = 0 Then Exit Sub
        e.Filter.Clear()
        e.Filter.Add(New NumberFilterItem("IDAlbaran", Me.CurrentRow("IDAlbaran")))
    End Sub

    ''' <summary>Nothing is printed while no sale is shown, nor for a sale with no lines.</summary>
    Private Sub ControlVentas_SetReportDesignObjects(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportDesignObjectsEventArgs) Handles Me.SetReportDesignObjects
        If Me.CurrentRow Is Nothing OrElse GrdTPV.RowCount = 0 Then
            ExpertisApp.GenerateMessage("No existen lineas en la venta.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
        End If
    End Sub

    ''' <summary>The sale's report prints in as many copies as the ticket takes: one.</summary>
    Private Sub ControlVentas_SetReportDataSource(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportDataSourceEventArgs) Handles Me.SetReportDataSource
        If Me.CurrentRow IsNot Nothing AndAlso Me.CurrentRow.Table.Columns.Contains("NumeroCopiasAlbaranes") AndAlso Length(Me.CurrentRow("NumeroCopiasAlbaranes")) > 0 Then
            e.AuxiliarTableSettings.CopiesDefaultvalue = CInt(Me.CurrentRow("NumeroCopiasAlbaranes"))
        End If
    End Sub

    ''' <summary>The user chooses where the report goes; a mail goes to the customer's address of the sale when it has one.</summary>
    Private Sub ControlVentas_SetReportExportOptions(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportExportOptionsEventArgs) Handles Me.SetReportExportOptions
        e.Options.PromptUser = True
        If Me.CurrentRow IsNot Nothing AndAlso Me.CurrentRow.Table.Columns.Contains("Email") AndAlso Length(Me.CurrentRow("Email")) > 0 Then
            e.Options.ExportToMail.MailToList = CStr(Me.CurrentRow("Email"))
        End If
    End Sub

End Class
