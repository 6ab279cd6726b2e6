' Shows one card or voucher record, keyed by IDVale, together with its history rows, and offers
' actions to create new ones, settle the current one and print it. On navigation, LoadData fills
' GrdHistorico from the TPVVale business class, and LoadImportes then derives the amounts from
' those grid rows. Printing writes each ticket to a fixed text file under the application path,
' prints it through a PrintDocument and deletes it. PrintPageTicketVale reads that file and uses
' mTextoPendiente to carry text that did not fit across page events.
Option Compare Text

Imports System.IO
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.TPV.TPVVale
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.BE

Public Class MntoTarjetas

    ''' <summary>
    ''' Holds the text still to be drawn between PrintPage calls; Nothing tells the handler to start
    ''' again by reading the whole ticket file.
    ''' </summary>
    Private mTextoPendiente As String = Nothing

#Region " Overridables "

    ''' <summary>
    ''' Runs on every Activated event, so the Ok and Cancel commands of the first command bar are
    ''' hidden again each time the form gains focus.
    ''' </summary>
    Protected Overridable Sub ConfigForm()
        Me.UiCommandManager1.CommandBars(0).Commands("Ok").Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.UiCommandManager1.CommandBars(0).Commands("Cancel").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    Protected Overridable Sub LoadFormActions()
        Me.FormActions.Add("Alta Tarjetas / Vales", AddressOf AltaTarjetaVale, ExpertisApp.GetIcon("scroll_add.ico"))
        Me.FormActions.Add("Saldar Tarjeta / Vale", AddressOf SaldarTarjetaVale, ExpertisApp.GetIcon("scroll_delete.ico"))
        Me.AddSeparator()
        Me.FormActions.Add("Imprimir Tarjeta / Vale", AddressOf ImprimirTarjetaVale, ExpertisApp.GetIcon("printer.ico"))
    End Sub

    Protected Overridable Sub LoadGridActions()
        Me.GrdHistorico.Actions.Add("Abrir Albarán", AddressOf Action_AbrirAlbaran, ExpertisApp.GetIcon("xAlbaranesVenta.ico"))
    End Sub

    ''' <summary>
    ''' Opens MALB only when the selected history row has a non-empty IDAlbaran, and filters it to
    ''' that albaran.
    ''' </summary>
    Protected Overridable Sub Action_AbrirAlbaran()
        If Length(Me.GrdHistorico.GetValue("IDAlbaran")) > 0 Then
            ExpertisApp.OpenForm("MALB", New FilterItem("IDAlbaran", FilterOperator.Equal, Me.GrdHistorico.GetValue("IDAlbaran")))
        End If
    End Sub

    ''' <summary>
    ''' Builds a one-row table with the record's columns plus Observaciones and Importe.
    ''' Observaciones comes from the first history row. Importe comes from NtbImporte, which holds
    ''' the first row's amount rather than the pending balance.
    ''' </summary>
    Protected Overridable Sub ImprimirTarjetaVale()
        Dim LstIDVales As New List(Of DataTarValeGen)
        ' Clone copies only the structure, so the added columns and row never touch the form's
        ' bound table.
        Dim DtImpresion As DataTable = Me.CurrentRow.Table.Clone()
        DtImpresion.Columns.Add("Observaciones", GetType(String))
        DtImpresion.Columns.Add("Importe", GetType(Double))
        Dim DrImpresion As DataRow = DtImpresion.NewRow()

        For Each col As DataColumn In Me.CurrentRow.Table.Columns
            DrImpresion(col.ColumnName) = Me.CurrentRow(col.ColumnName)
        Next
        If Me.GrdHistorico.RowCount > 0 Then
            DrImpresion("Observaciones") = CType(Me.GrdHistorico.DataSource, DataTable).Rows(0)("Observaciones")
        End If
        DrImpresion("Importe") = Me.NtbImporte.Value
        LstIDVales.Add(New DataTarValeGen(DrImpresion("IDVale"), DrImpresion))
        Me.ImpresionTarjetasVales(LstIDVales)
    End Sub

    ''' <summary>
    ''' The dialog gathers the creation data and GenerarTarjetasVale runs it through ExecuteTask. If
    ''' the result is Nothing or empty, nothing is printed or reported. Otherwise the two "|"
    ''' placeholders take the first and last generated IDVale in that order.
    ''' </summary>
    Protected Overridable Sub AltaTarjetaVale()
        Dim FrmAltaTpvVale As New frmAltaTarjetaVale
        If FrmAltaTpvVale.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim DtAlta As DataAltaTPVVale = FrmAltaTpvVale.DataAlta
            Dim lstTPVGeneradas As List(Of DataTarValeGen) = ExpertisApp.ExecuteTask(Of DataAltaTPVVale, List(Of DataTarValeGen))(AddressOf GenerarTarjetasVale, DtAlta)
            If Not lstTPVGeneradas Is Nothing AndAlso lstTPVGeneradas.Count > 0 Then
                If FrmAltaTpvVale.DataAlta.Impresion = True Then
                    Me.ImpresionTarjetasVales(lstTPVGeneradas)
                End If
                ExpertisApp.GenerateMessage("Se han generado desde la serie: | hasta la serie: |, de tarjetas / vales.", MessageBoxButtons.OK, _
                MessageBoxIcon.Information, lstTPVGeneradas.First.IDVale, lstTPVGeneradas.Last.IDVale)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each entry is written to the same file, printed and deleted in turn, so tickets are handled
    ''' one at a time.
    ''' </summary>
    Protected Overridable Sub ImpresionTarjetasVales(ByVal LstIDS As List(Of DataTarValeGen))
        For Each objPar As DataTarValeGen In LstIDS
            Dim strTextoTicket As String = ExpertisApp.Path() & "\" & "AlbaranVtaTPVTicketVale.txt"
            ' The writer below opens in append mode, so without this delete a leftover file would
            ' put an older ticket ahead of this one.
            If File.Exists(strTextoTicket) Then
                File.Delete(strTextoTicket)
            End If

            Dim swObjetoImprimir As New StreamWriter(strTextoTicket, True, System.Text.Encoding.Default)
            swObjetoImprimir.WriteLine()
            swObjetoImprimir.WriteLine("CAJA  : ")
            swObjetoImprimir.WriteLine("TICKET: ")
            swObjetoImprimir.WriteLine("VALE: " & objPar.IDVale)
            swObjetoImprimir.WriteLine("FECHA : " & Today.Date)
            swObjetoImprimir.WriteLine("FECHA CADUCIDAD: " & objPar.Data("FechaCaducidad"))
            swObjetoImprimir.WriteLine()
            swObjetoImprimir.WriteLine("----------------------------------------")
            swObjetoImprimir.WriteLine("OBSERVACIONES                           ")
            swObjetoImprimir.WriteLine("----------------------------------------")
            swObjetoImprimir.WriteLine(Nz(objPar.Data("Observaciones"), String.Empty))
            swObjetoImprimir.WriteLine()
            swObjetoImprimir.WriteLine()
            swObjetoImprimir.WriteLine("========================================")
            swObjetoImprimir.WriteLine("IMPORTE              " & _
                Strings.Left(String.Format("{0,19}", Format(CDbl(objPar.Data("Importe")), "#.00")), 19))
            swObjetoImprimir.WriteLine("========================================")
            swObjetoImprimir.WriteLine()
            swObjetoImprimir.WriteLine()
            swObjetoImprimir.WriteLine()
            swObjetoImprimir.WriteLine()
            swObjetoImprimir.WriteLine()
            swObjetoImprimir.WriteLine()
            swObjetoImprimir.WriteLine()
            swObjetoImprimir.WriteLine()
            swObjetoImprimir.WriteLine()
            swObjetoImprimir.WriteLine()
            swObjetoImprimir.Close()

            ' Top, left and right margins are set to zero while the bottom keeps its default; the
            ' handler draws inside MarginBounds.
            Dim pdpTickets As New Printing.PrintDocument()
            pdpTickets.DefaultPageSettings.Margins.Top = 0
            pdpTickets.DefaultPageSettings.Margins.Left = 0
            pdpTickets.DefaultPageSettings.Margins.Right = 0
            AddHandler pdpTickets.PrintPage, AddressOf PrintPageTicketVale
            pdpTickets.DocumentName = strTextoTicket
            ' Resets leftover text from an earlier job so the first page reads the freshly written
            ' file.
            mTextoPendiente = Nothing
            ' Print raises PrintPage once per page before returning; only then are the handler
            ' removed and the file deleted.
            pdpTickets.Print()
            RemoveHandler pdpTickets.PrintPage, AddressOf PrintPageTicketVale
            pdpTickets.Dispose()

            If File.Exists(strTextoTicket) Then
                File.Delete(strTextoTicket)
            End If
        Next
    End Sub

    ''' <summary>
    ''' MeasureString reports in cubColumnas how many characters fit in the margin area. The text
    ''' after that point is kept for the next page. For example, with 700 characters of which 500
    ''' fit, 200 remain, HasMorePages is True, and the next call draws those 200 without rereading
    ''' the file.
    ''' </summary>
    Protected Overridable Sub PrintPageTicketVale(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim cubColumnas As Integer = 0
        Dim filFilas As Integer = 0

        'Posición inicial
        Dim strTextoTicket As String = ExpertisApp.Path() & "\" & "AlbaranVtaTPVTicketVale"
        Dim frFonte As New Font("Courier New", 8)

        Dim texto As String = mTextoPendiente
        If texto Is Nothing Then
            Dim srFichero As New StreamReader(strTextoTicket & ".txt", System.Text.Encoding.Default)
            texto = srFichero.ReadToEnd()
            srFichero.Close()
        End If

        e.Graphics.MeasureString(texto, frFonte, e.MarginBounds.Size, StringFormat.GenericTypographic, cubColumnas, filFilas)
        e.Graphics.DrawString(texto, frFonte, Brushes.Black, e.MarginBounds, StringFormat.GenericTypographic)
        texto = texto.Substring(cubColumnas)
        frFonte.Dispose()

        ' Hay más páginas si el tamaño del texto es superior a cero
        e.HasMorePages = texto.Length > 0
        If e.HasMorePages Then
            mTextoPendiente = texto
        Else
            mTextoPendiente = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Acts only when ChkSaldado, taken from the last history row, is unchecked. After confirmation
    ''' it settles the current IDVale, then Requery reloads the record so the check and the amounts
    ''' reflect the change.
    ''' </summary>
    Protected Overridable Sub SaldarTarjetaVale()
        If Not Me.ChkSaldado.Checked Then
            If ExpertisApp.GenerateMessage("¿Desea dejar saldada la tarjeta / vale actual?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ExpertisApp.ExecuteTask(Of String)(AddressOf Business.TPV.TPVVale.SaldarTarjetaVale, CType(Me.CurrentRow("IDVale"), String))
                ExpertisApp.GenerateMessage("La Tarjeta / Vale actual ha sido saldada.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Requery.InvokeOnClick()
            End If
        Else
            ExpertisApp.GenerateMessage("La Tarjeta / Vale actual se encuentra ya saldada.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' LoadImportes reads the grid's DataSource, so it must run after LoadData.
    ''' </summary>
    Protected Overridable Sub NavigateRegistry()
        Me.LoadData()
        Me.LoadImportes()
    End Sub

    Protected Overridable Sub LoadData()
        Dim biTPV As BE.BusinessHelper = New Business.TPV.TPVVale
        ' Returns all rows for the same IDVale ordered by FechaCreacionAudi. LoadImportes treats
        ' the first row as the original amount and the later rows as uses.
        Dim fichavale As DataTable = biTPV.Filter(New FilterItem("IDVale", FilterOperator.Equal, CurrentRow("IDVale")), "FechaCreacionAudi")
        Me.GrdHistorico.DataSource = fichavale
    End Sub

    ''' <summary>
    ''' Row 0 supplies the amount and SaldarTotal, and the last row supplies Saldado. Rows from
    ''' index 1 onward are summed as used. For example, importes 50, 20 and 10 give an amount of 50,
    ''' 30 used and a pending balance of 20. With no rows both amounts become 0 and the check boxes
    ''' keep their previous state.
    ''' </summary>
    Protected Overridable Sub LoadImportes()
        If Me.GrdHistorico.RowCount > 0 Then
            Dim datos As DataTable = CType(Me.GrdHistorico.DataSource, DataTable)
            Me.NtbImporte.Value = datos.Rows(0)("Importe")
            Me.ChkSaldarTotal.Checked = datos.Rows(0)("SaldarTotal")
            Me.ChkSaldado.Checked = datos.Rows(datos.Rows.Count - 1)("Saldado")
            Dim DblImporteUsado As Double = 0
            For i As Integer = 1 To datos.Rows.Count - 1
                DblImporteUsado += datos.Rows(i)("Importe")
            Next
            Me.NtbSaldoPendiente.Value = CType(Me.NtbImporte.Value, Double) - DblImporteUsado
        Else
            Me.NtbImporte.Value = 0
            Me.NtbSaldoPendiente.Value = 0
        End If
    End Sub

#End Region

#Region " Eventos de controles "

    Private Sub MntoTarjetas_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.ConfigForm()
    End Sub

    ''' <summary>
    ''' The form and grid action lists are added once, when the form loads.
    ''' </summary>
    Private Sub MntoTarjetas_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LoadFormActions()
        Me.LoadGridActions()
    End Sub

    Private Sub MntoTarjetas_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        Me.NavigateRegistry()
    End Sub

    ''' <summary>
    ''' Only a click on a cell of the BtnObservaciones column opens the row's Observaciones in a
    ''' read-only text form; every other area or column is ignored.
    ''' </summary>
    Private Sub GrdHistorico_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrdHistorico.Click
        Dim Hitposition As Janus.Windows.GridEX.GridArea = Me.GrdHistorico.HitTest()
        If Hitposition = Janus.Windows.GridEX.GridArea.Cell Then
            Dim Columna As Janus.Windows.GridEX.GridEXColumn = Me.GrdHistorico.ColumnFromPoint()
            If Not IsNothing(Columna) Then
                Select Case Columna.Key
                    Case "BtnObservaciones"
                        Dim objFormTextoImp As New CommonClasses.FormularioTexto
                        objFormTextoImp.SoloLectura = True
                        objFormTextoImp.CrearObservaciones = False
                        objFormTextoImp.Texto = Nz(Me.GrdHistorico.GetValue("Observaciones"), String.Empty)
                        objFormTextoImp.ShowDialog()
                End Select
            End If
        End If
    End Sub

#End Region

End Class
