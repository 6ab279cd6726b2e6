' Prints the till's day-summary and closure-summary tickets for the selected centre, till, date
' and closure, and opens related sales, article, invoice and closure screens from the form's
' grids. It also registers these commands and hides several of them. Receipt printers go one of
' two ways, chosen by the TPVTicketsOPOS parameter. With it set, the ticket text is handed to a
' background thread that serialises printer access on mBloqueoImpresora and MTicket. Otherwise the
' ticket is written to a text file named after centre and till, printed through PrintDocument with
' PrintPageTicket reading that same file, and deleted. Option Compare Text makes string
' comparisons here, including Select Case on tab keys, case-insensitive.
Option Compare Text

Imports System.IO
Imports System.Timers
Imports System.Threading
Imports System.Drawing.Printing
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Enumeraciones
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Application.ERP.ControlCajaTickets
Imports GridEx = Janus.Windows.GridEX.GridEX
Imports GridExColumn = Janus.Windows.GridEX.GridEXColumn
Imports GridExFilter = Janus.Windows.GridEX.GridEXFilterCondition
Imports GridExFilterCollection = Janus.Windows.GridEX.GridEXFilterConditionCollection


Partial Public Class CIArqueoCajaTPV
    Inherits CIMntoBase

#Region " Elementos del formulario "

#End Region

#Region " DESARROLLO "


#Region " Acciones "


    ''' <summary>
    ''' Registers the form-level commands in menu order, with separators grouping them. The captions
    ''' double as keys: the visibility settings at the end look commands up by the exact caption
    ''' text, so renaming a caption here means changing the matching lookup too.
    ''' </summary>
    Protected Overridable Sub LoadFormActions()

        FormActions.Add("Arqueo: Saldo Final", AddressOf AccionSaldoFinalCaja, _
                            ExpertisApp.GetIcon("war_into.ico"))

        FormActions.Add("Arqueo: Cierre", AddressOf AccionCierreCaja, _
                         ExpertisApp.GetIcon("box_next.ico"))


        FormActions.Add("Deshacer Arqueo", AddressOf AccionDesCierreCaja, _
                            ExpertisApp.GetIcon("box_previous.ico"))

        FormActions.Add("Imprimir Ticket Resumen Día", AddressOf AccionImprimirTicketResDia, ExpertisApp.GetIcon("printer.ico"))

        FormActions.Add("Imprimir Ticket Resumen Cierre", AddressOf AccionImprimirTicketResDiaCierre, ExpertisApp.GetIcon("printer.ico"))
        Me.AddSeparator()

        FormActions.Add("Eliminar Ventas aparcadas", AddressOf AccionEliminarAlbAparcados, _
                          ExpertisApp.GetIcon("delete.ico"))


        Me.AddSeparator()

        FormActions.Add("Cambiar Contador", AddressOf AccionCambiarContador, _
                            ExpertisApp.GetIcon("cpu_view.ico"))

        Me.AddSeparator()


        FormActions.Add("Generar Factura", AddressOf AccionGenerarFactura, _
                          ExpertisApp.GetIcon("xFacturacionVenta.ico"))
        Me.AddSeparator()

        FormActions.Add("Configuración de la conexión local", AddressOf AccionConfigConexionLocal, _
                                       ExpertisApp.GetIcon("server_document.ico"))

        FormActions.Add("Sincronización del servidor con la base de datos local", _
                AddressOf AccionSincronizaConBBDDLocal, ExpertisApp.GetIcon("server_to_client.ico"))

        FormActions.Add("Actualizar los albaranes generados en base de datos local", _
                AddressOf AccionSincronizaConServidor, ExpertisApp.GetIcon("server_from_client.ico"))

        ' Closing and undoing a count stay visible, while parked-sale deletion, counter change and
        ' invoice generation are added but hidden. Their handlers remain registered so the
        ' commands can be shown again by setting Visible.
        ExecuteActions.Commands("Arqueo: Cierre").Visible = Janus.Windows.UI.InheritableBoolean.True
        ExecuteActions.Commands("Deshacer Arqueo").Visible = Janus.Windows.UI.InheritableBoolean.True

        ExecuteActions.Commands("Eliminar Ventas aparcadas").Visible = Janus.Windows.UI.InheritableBoolean.False
        ExecuteActions.Commands("Cambiar Contador").Visible = Janus.Windows.UI.InheritableBoolean.False
        ExecuteActions.Commands("Generar Factura").Visible = Janus.Windows.UI.InheritableBoolean.False

    End Sub


    ''' <summary>
    ''' The same caption "Abrir Gestión Ventas" is attached to four grids, but each grid gets its
    ''' own handler. Each handler reads the current row of its own grid, so a caption alone does not
    ''' identify which code runs.
    ''' </summary>
    Protected Overridable Sub LoadGridActions()


        GrdAlbaranesRes.Actions.Add("Abrir Gestión Ventas", AddressOf AccionAbrirGestionCaja, ExpertisApp.GetIcon("xTPVVentas.ico"))
        GrdVentasAlb.Actions.Add("Abrir Gestión Ventas", AddressOf AccionAbrirGestionCaja, ExpertisApp.GetIcon("xTPVVentas.ico"))
        GrdAlbAparcados.Actions.Add("Abrir Gestión Ventas", AddressOf AccionAbrirControlVentasApar, ExpertisApp.GetIcon("xTPVVentas.ico"))
        GrdAlbNoFacturados.Actions.Add("Abrir Gestión Ventas", AddressOf AccionAbrirControlVentasNoCob, ExpertisApp.GetIcon("xTPVVentas.ico"))
        GrdArticulosTPV.Actions.Add("Abrir Artículo", AddressOf AccionAbrirArticulo, ExpertisApp.GetIcon("xTPVVentas.ico"))
        GrdCierresCaja.Actions.Add("Ver Cierre", AddressOf AccionVerCierre, ExpertisApp.GetIcon("document_view.ico"))
        GrdCierresCaja.Actions.Add("Editar Cierre", AddressOf AccionEditarCierre, ExpertisApp.GetIcon("document_edit.ico"))
        GrdVentasFact.Actions.Add("Abrir Factura Venta", AddressOf AccionAbrirFacturaVenta, ExpertisApp.GetIcon("xFacturaVenta.ico"))

    End Sub

    ''' <summary>
    ''' Checks the required filters in a fixed order: centre, then till, then date. It stops at the
    ''' first empty one with its own message. The closure is optional here; when none is chosen
    ''' IDCierre stays unset and the summary covers the date only.
    ''' </summary>
    Protected Overridable Sub AccionImprimirTicketResDia()

        If Length(AdvCentroGestion.Value) > 0 Then
            If Length(CmbTPV.Value) > 0 Then

                If Length(ClbFechaAlbDesde.Value) > 0 Then

                    Dim InfoImprimirTicket As New InfoImprimirTicket
                    InfoImprimirTicket.IDCentroGestion = AdvCentroGestion.Value
                    ' The till is taken from the combo's displayed Text, not its Value.
                    ' PrintPageTicket builds the file name from the same Text, so both must keep
                    ' using it.
                    InfoImprimirTicket.IDTPV = Me.CmbTPV.Text

                    InfoImprimirTicket.DescCentroGestion = Nz(Me.AdvCentroGestion.SelectedRow("DescCentroGestion"), String.Empty)

                    If Length(CmbCierres.Value) > 0 Then
                        InfoImprimirTicket.IDCierre = CmbCierres.Value
                    End If

                    InfoImprimirTicket.FechaResumen = ClbFechaAlbDesde.Value

                    If New Cyrinex.Expertis.Business.General.Parametro().TPVTicketsOPOS Then

                        ' False selects the day summary. The closure action passes True for the
                        ' same call.
                        ' The ticket travels as the thread argument and is copied to MTicket
                        ' under a lock on the background thread.
                        Dim T As New Thread(AddressOf EnviarImpresoraTicket)
                        T.Start(TicketResumenCierre.ImprimirOPOS(InfoImprimirTicket, False))

                    Else

                        ' The file name is built from the application path plus centre and till.
                        ' For example, centre "C1" and till "T2" give
                        ' "...\AlbaranVtaTPVTicketResDia-C1-T2.txt". PrintPageTicket rebuilds this
                        ' name from the form controls instead of receiving it, so the two
                        ' constructions must stay in step.
                        Dim sNombreFichero As String = ExpertisApp.Path() & "\AlbaranVtaTPVTicketResDia"

                        If Length(InfoImprimirTicket.IDCentroGestion) > 0 Then
                            sNombreFichero = sNombreFichero & "-" & InfoImprimirTicket.IDCentroGestion
                        End If

                        If Length(InfoImprimirTicket.IDTPV) > 0 Then
                            sNombreFichero = sNombreFichero & "-" & InfoImprimirTicket.IDTPV
                        End If


                        ' Any file left for the same centre and till is removed before ImprimirTXT
                        ' writes this run's ticket.
                        If File.Exists(sNombreFichero & ".txt") Then File.Delete(sNombreFichero & ".txt")

                        TicketResumenCierre.ImprimirTXT(sNombreFichero, InfoImprimirTicket, False)

                        ' creamos el objeto PrintDocument
                        Dim pd As New PrintDocument()
                        ' Only top, left and right margins are zeroed, and the bottom keeps its
                        ' default. PrintPageTicket draws inside MarginBounds, so these values set
                        ' the text area on the receipt paper.
                        pd.DefaultPageSettings.Margins.Top = 0
                        pd.DefaultPageSettings.Margins.Left = 0
                        pd.DefaultPageSettings.Margins.Right = 0

                        ' add handler for PrintPage event
                        AddHandler pd.PrintPage, AddressOf PrintPageTicket
                        ' DocumentName only labels the job in the print queue. It is not how
                        ' PrintPageTicket finds the file.
                        pd.DocumentName = sNombreFichero & ".txt"

                        ' llamamos al método print de pd
                        pd.Print()

                        ' remove handler for PrintPage event ( when a form is closed,
                        ' make sure you do this, so that you don't get an exception
                        ' for memory leaks
                        RemoveHandler pd.PrintPage, AddressOf PrintPageTicket

                        ' release resources
                        pd.Dispose()

                        ' Print returns once every page has been produced, and PrintPageTicket
                        ' reads the whole file on the first page. So the file is no longer needed
                        ' here and is deleted.
                        If File.Exists(sNombreFichero & ".txt") Then File.Delete(sNombreFichero & ".txt")

                    End If

                Else

                    ExpertisApp.GenerateMessage("La Fecha es un filtro requerido para esta acción.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                End If

            Else

                ExpertisApp.GenerateMessage("La Caja es un filtro requerido para esta acción.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            End If

        Else

            ExpertisApp.GenerateMessage("El Centro de Gestión es un filtro requerido para esta acción.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End If


    End Sub

    ''' <summary>
    ''' Same flow as the day summary, except that a closure is also required. With a closure chosen,
    ''' IDCierre is always filled before ImprimirOPOS or ImprimirTXT receives the ticket data.
    ''' </summary>
    Protected Overridable Sub AccionImprimirTicketResDiaCierre()

        If Length(AdvCentroGestion.Value) > 0 Then
            If Length(CmbTPV.Value) > 0 Then

                If Length(ClbFechaAlbDesde.Value) > 0 Then

                    If Length(CmbCierres.Value) > 0 Then

                        Dim InfoImprimirTicket As New InfoImprimirTicket
                        InfoImprimirTicket.IDCentroGestion = AdvCentroGestion.Value
                        InfoImprimirTicket.IDTPV = Me.CmbTPV.Text

                        InfoImprimirTicket.DescCentroGestion = Nz(Me.AdvCentroGestion.SelectedRow("DescCentroGestion"), String.Empty)

                        If Length(CmbCierres.Value) > 0 Then
                            InfoImprimirTicket.IDCierre = CmbCierres.Value
                        End If

                        InfoImprimirTicket.FechaResumen = ClbFechaAlbDesde.Value

                        If New Cyrinex.Expertis.Business.General.Parametro().TPVTicketsOPOS Then

                            Dim T As New Thread(AddressOf EnviarImpresoraTicket)
                            ' Passing True selects the closure summary. The result travels to the
                            ' background printer thread exactly as in the day-summary action.
                            T.Start(TicketResumenCierre.ImprimirOPOS(InfoImprimirTicket, True))

                        Else

                            Dim sNombreFichero As String = ExpertisApp.Path() & "\AlbaranVtaTPVTicketResDia"

                            If Length(InfoImprimirTicket.IDCentroGestion) > 0 Then
                                sNombreFichero = sNombreFichero & "-" & InfoImprimirTicket.IDCentroGestion
                            End If

                            If Length(InfoImprimirTicket.IDTPV) > 0 Then
                                sNombreFichero = sNombreFichero & "-" & InfoImprimirTicket.IDTPV
                            End If


                            If File.Exists(sNombreFichero & ".txt") Then File.Delete(sNombreFichero & ".txt")

                            TicketResumenCierre.ImprimirTXT(sNombreFichero, InfoImprimirTicket, True)

                            ' creamos el objeto PrintDocument
                            Dim pd As New PrintDocument()
                            pd.DefaultPageSettings.Margins.Top = 0
                            pd.DefaultPageSettings.Margins.Left = 0
                            pd.DefaultPageSettings.Margins.Right = 0

                            ' add handler for PrintPage event
                            AddHandler pd.PrintPage, AddressOf PrintPageTicket
                            pd.DocumentName = sNombreFichero & ".txt"

                            ' llamamos al método print de pd
                            pd.Print()

                            ' remove handler for PrintPage event ( when a form is closed,
                            ' make sure you do this, so that you don't get an exception
                            ' for memory leaks
                            RemoveHandler pd.PrintPage, AddressOf PrintPageTicket

                            ' release resources
                            pd.Dispose()

                            If File.Exists(sNombreFichero & ".txt") Then File.Delete(sNombreFichero & ".txt")

                        End If

                    Else

                        ExpertisApp.GenerateMessage("El Cierre es un filtro requerido para esta acción.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)


                    End If

                Else

                    ExpertisApp.GenerateMessage("La Fecha es un filtro requerido para esta acción.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                End If

            Else

                ExpertisApp.GenerateMessage("La Caja es un filtro requerido para esta acción.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            End If

        Else

            ExpertisApp.GenerateMessage("El Centro de Gestión es un filtro requerido para esta acción.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End If


    End Sub


    ''' <summary>
    ''' Handles each PrintPage event of the text-file path. On the first page of a new PrintDocument
    ''' it loads the whole ticket file into mTextoTicket. On every page it draws as much as fits and
    ''' keeps the rest for the next page.
    ''' </summary>
    Protected Overridable Sub PrintPageTicket(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        Dim charsFit As Integer = 0
        Dim linesFit As Integer = 0
        Dim sNombreFichero As String = ExpertisApp.Path() & "\AlbaranVtaTPVTicketResDia"

        If Length(AdvCentroGestion.Value) > 0 Then
            sNombreFichero = sNombreFichero & "-" & AdvCentroGestion.Value
        End If

        If Length(CmbTPV.Value) > 0 Then
            sNombreFichero = sNombreFichero & "-" & Me.CmbTPV.Text
        End If

        ' Courier New is fixed-width, so the column layout written into the text file keeps its
        ' alignment on paper.
        Dim fuente As New Font("Courier New", 8)

        ' The sender comparison tells a new print job from a later page of the same job. The file
        ' is read only when the document differs from the one remembered in mDocTicket.
        If Not sender Is mDocTicket Then
            Dim sr As New StreamReader(sNombreFichero & ".txt", System.Text.Encoding.Default)

            mTextoTicket = sr.ReadToEnd
            sr.Close()
            mDocTicket = sender
        End If

        Dim strPrintData As String = mTextoTicket

        ' MeasureString reports in charsFit how many characters fit in the margin area. It uses
        ' the same font and format as DrawString, so the count matches what is actually drawn.
        e.Graphics.MeasureString(strPrintData, fuente, e.MarginBounds.Size, StringFormat.GenericTypographic, charsFit, linesFit)

        e.Graphics.DrawString(strPrintData, fuente, Brushes.Black, e.MarginBounds, StringFormat.GenericTypographic)

        ' Worked example: a 1200-character ticket with 800 fitting leaves 400 characters in
        ' mTextoTicket. HasMorePages becomes True, and the next event draws those 400 without
        ' rereading the file.
        strPrintData = strPrintData.Substring(charsFit)
        mTextoTicket = strPrintData

        e.HasMorePages = strPrintData.Length > 0

    End Sub


    ''' <summary>
    ''' Runs on a background thread so opening and writing to the receipt printer does not block the
    ''' form. It reads MTicket, which EnviarImpresoraTicket sets under a lock just before the call.
    ''' </summary>
    Protected Overridable Sub EnviarImpresora()

        ' Any exception from opening, printing or cutting is caught and discarded here. The
        ' background thread ends quietly and no message reaches the user.
        Try
            Dim objImpresora As New Impresora

            objImpresora.Open(1000)
            ' The inner Finally closes the printer even when printing or cutting throws. The outer
            ' Catch then absorbs the error.
            Try
                objImpresora.Imprimir(MTicket.ToString, Nothing)
                objImpresora.Cortar(90)
            Finally
                objImpresora.close()
            End Try

        Catch ex As Exception
        End Try


    End Sub

    ''' <summary>
    ''' The lock object is shared by all printer threads of this form. ReadOnly keeps every thread
    ''' locking on the same instance.
    ''' </summary>
    Private ReadOnly mBloqueoImpresora As New Object
    ''' <summary>
    ''' The PrintDocument whose ticket text is already loaded. PrintPageTicket compares against it
    ''' to decide whether to reread the file.
    ''' </summary>
    Private mDocTicket As Object
    ''' <summary>
    ''' The ticket text not yet printed. It shrinks page by page and is empty when printing ends.
    ''' </summary>
    Private mTextoTicket As String

    ''' <summary>
    ''' Thread entry point for the OPOS path. Holding the lock across both the assignment and
    ''' EnviarImpresora stops a second print started meanwhile from overwriting MTicket mid-print,
    ''' and makes concurrent tickets print one after another.
    ''' </summary>
    Private Sub EnviarImpresoraTicket(ByVal ticket As Object)
        SyncLock mBloqueoImpresora
            MTicket = ticket
            EnviarImpresora()
        End SyncLock
    End Sub

#End Region

    ''' <summary>
    ''' Allows only one sales-management form ("TPV") at a time. If one is open the user must
    ''' confirm closing it; answering No leaves it untouched and opens nothing. The new form is
    ''' filtered on the sale's IDAlbaran and receives centre and till through the hashtable.
    ''' </summary>
    Private Sub AbrirGestionVentas(ByVal IDAlbaran As Integer, ByVal ht As Hashtable)
        Dim formAbierto As String = "TPV"

        If ExpertisApp.IsFormOpen(formAbierto) Then
            If ExpertisApp.GenerateMessage("Tiene la Gestión de Ventas abierta. Se " & _
                "cerrará la pantalla ¿Desea continuar? ", _
                       MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then

                Exit Sub

            Else

                ExpertisApp.CloseForm(formAbierto)

            End If
        End If

        ExpertisApp.OpenForm(formAbierto, New FilterItem("IDAlbaran", IDAlbaran), ht)
    End Sub

    Protected Overridable Sub AccionAbrirGestionCaja()
        ' The guard passes if either grid has a current sale. The grid actually used is then
        ' chosen by the selected tab, so any tab other than the two handled does nothing.
        If Length(GrdAlbaranesRes.GetValue("IDAlbaran")) > 0 OrElse _
           Length(GrdVentasAlb.GetValue("IDAlbaran")) > 0 Then

            Dim ht As New Hashtable

            Dim sTab As String

            sTab = tbCtlArqueo.SelectedTab.Key

            Select Case sTab
                Case "tbResumenEco"

                    ht("IDCentroGestion") = GrdAlbaranesRes.GetValue("IDCentroGestion")
                    ht("IDTPV") = GrdAlbaranesRes.GetValue("IDTPV")
                    Me.AbrirGestionVentas(GrdAlbaranesRes.GetValue("IDAlbaran"), ht)

                Case "tbVentasAlb"

                    ht("IDCentroGestion") = GrdVentasAlb.GetValue("IDCentroGestion")
                    ht("IDTPV") = GrdVentasAlb.GetValue("IDTPV")
                    Me.AbrirGestionVentas(GrdVentasAlb.GetValue("IDAlbaran"), ht)

            End Select

        End If

    End Sub

    ''' <summary>
    ''' Acts only while the selected tab key is "tbAlbApar". The row's centre and till go to the
    ''' sales form along with the sale id.
    ''' </summary>
    Protected Overridable Sub AccionAbrirControlVentasApar()
        If Length(GrdAlbAparcados.GetValue("IDAlbaran")) > 0 Then
            Dim ht As New Hashtable
            Dim sTab As String

            sTab = tbCtlArqueo.SelectedTab.Key

            Select Case sTab
                Case "tbAlbApar"
                    ht("IDCentroGestion") = GrdAlbAparcados.GetValue("IDCentroGestion")
                    ht("IDTPV") = GrdAlbAparcados.GetValue("IDTPV")
                    Me.AbrirGestionVentas(GrdAlbAparcados.GetValue("IDAlbaran"), ht)
            End Select

        End If


    End Sub

    ''' <summary>
    ''' The row comes from the grid of sales without an invoice. The tab check uses the key
    ''' "tbAlbApar", so the form opens only while that tab is selected.
    ''' </summary>
    Protected Overridable Sub AccionAbrirControlVentasNoCob()
        If Length(GrdAlbNoFacturados.GetValue("IDAlbaran")) > 0 Then

            Dim ht As New Hashtable
            Dim sTab As String

            sTab = tbCtlArqueo.SelectedTab.Key

            Select Case sTab
                Case "tbAlbApar"

                    ht("IDCentroGestion") = GrdAlbNoFacturados.GetValue("IDCentroGestion")
                    ht("IDTPV") = GrdAlbNoFacturados.GetValue("IDTPV")
                    Me.AbrirGestionVentas(GrdAlbNoFacturados.GetValue("IDAlbaran"), ht)

            End Select

        End If

    End Sub

    ''' <summary>
    ''' Opens the "MFACC" form filtered on the IDFactura of the current cash-journal row. With no
    ''' invoice on that row it does nothing.
    ''' </summary>
    Protected Overridable Sub AccionAbrirFacturaGasto()
        If Length(GrdDiarioCajaRes.GetValue("IDFactura")) > 0 Then
            ExpertisApp.OpenForm("MFACC", New FilterItem("IDFactura", GrdDiarioCajaRes.GetValue("IDFactura")))
        End If
    End Sub

    ''' <summary>
    ''' Opens the "MARTICULO" form with an equality filter on the current row's IDArticulo. An empty
    ''' article leaves the command without effect.
    ''' </summary>
    Protected Overridable Sub AccionAbrirArticulo()

        If Length(GrdArticulosTPV.GetValue("IDArticulo")) > 0 Then

            ExpertisApp.OpenForm("MARTICULO", New StringFilterItem("IDArticulo", FilterOperator.Equal, GrdArticulosTPV.GetValue("IDArticulo")))

        End If

    End Sub

    Protected Overridable Sub AccionVerCierre()


        ' Requires at least one row and a current row; Row is -1 when none is selected. Otherwise
        ' the GetValue calls below would have no row to read.
        If GrdCierresCaja.RowCount > 0 AndAlso GrdCierresCaja.Row <> -1 Then

            Dim Arqueo As New frmSaldoFinalCajaTPV
            Dim iMoneda As String

            ' The currency is resolved for the form's date, or today when the date filter is
            ' empty, through ExecuteTask. If no currency comes back, iMoneda stays Nothing and the
            ' dialog receives no IDMoneda.
            Dim infoMoneda As MonedaInfo = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, Nz(Me.ClbFechaAlbDesde.Value, Today))

            If Not infoMoneda Is Nothing Then

                iMoneda = infoMoneda.ID

            End If


            ' VerCierre mode opens the balance dialog on an existing closure rather than creating
            ' one. The closure id, till, date and seller all come from the selected closure row.
            Arqueo.ModoForm = frmSaldoFinalCajaTPV.enumModoForm.VerCierre

            Arqueo.SelDataTPV = New DataTPV With {.IDMoneda = iMoneda, _
                 .IDCierre = CType(Me.GrdCierresCaja.GetValue("ID"), Integer), _
                 .IDMaquina = CType(Me.GrdCierresCaja.GetValue("IDTPV"), String), _
                 .FechaAlbaran = CType(Me.GrdCierresCaja.GetValue("Fecha"), Date), _
                 .IDVendedor = Nz(Me.GrdCierresCaja.GetValue("IDVendedorTPV"), String.Empty)}

            ' Shown modally, so the count form waits until the closure view is closed.
            Arqueo.ShowDialog()


        End If


    End Sub


#End Region

End Class
