' Shows a modal dialog for one or more invoices in dtFactura and lets the user open the first one,
' print it as an A4 report, or print it as a 40-column till ticket. The ticket path asks the
' business layer to generate ticket data from IntIDAlbaran. It then lays that data out as
' fixed-width text in one of two ways: into a shared buffer that a background thread sends to a
' point-of-service printer, or into a temporary text file that a PrintDocument reads back page by
' page. Callers set dtFactura, and optionally CentroGestion and Caja, before calling
' AbrirFormulario. CentroGestion and Caja shape the temporary file name, which ImprimirFacturaTPV
' and PrintPageTicket must build identically.
Option Compare Text
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports System.IO
Imports System.Text
Imports System.Threading
Imports System.Drawing.Printing
Imports Microsoft.PointOfService
Imports Cyrinex.Expertis.Business.General

Public Class frmFactura

    ''' <summary>
    ''' Id passed to GenerarFacturaTPV when the ticket button is pressed; it is not read from
    ''' dtFactura.
    ''' </summary>
    Dim MIntIDAlbaran As Integer
    Public Property IntIDAlbaran() As Integer
        Get
            Return MIntIDAlbaran
        End Get
        Set(ByVal Value As Integer)
            MIntIDAlbaran = Value
        End Set
    End Property

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()
    End Sub

    Private printDocument1 As New PrintDocument()
    ''' <summary>
    ''' Text still waiting to be printed across PrintPage events; reset to Nothing before each print
    ''' so the first page reloads the ticket file.
    ''' </summary>
    Private stringToPrint As String

    Private _IDFactura As Integer
    Public Property IDFactura() As Integer
        Get
            Return _IDFactura
        End Get
        Set(ByVal Value As Integer)
            _IDFactura = Value
        End Set
    End Property

    ''' <summary>
    ''' Invoices shown in the dialog; every button that acts on an invoice uses only the IDFactura
    ''' of row 0.
    ''' </summary>
    Private _dtFactura As DataTable
    Public Property dtFactura() As DataTable
        Get
            Return _dtFactura
        End Get
        Set(ByVal Value As DataTable)
            _dtFactura = Value
        End Set
    End Property
    ''' <summary>
    ''' Optional suffix for the temporary ticket file name, so different management centres do not
    ''' share one file.
    ''' </summary>
    Private MCentroGest As String
    Public WriteOnly Property CentroGestion() As String
        Set(ByVal Value As String)
            MCentroGest = Value
        End Set
    End Property
    ''' <summary>
    ''' Optional second suffix for the ticket file name, appended after the centre.
    ''' </summary>
    Private MCaja As String
    Public WriteOnly Property Caja() As String
        Set(ByVal Value As String)
            MCaja = Value
        End Set
    End Property
    ''' <summary>
    ''' Ticket text handed from ImprimirFacturaTPV to the EnviarImpresora thread; it is cleared and
    ''' rebuilt on every OPOS print.
    ''' </summary>
    Private FacturaIMP As StringBuilder = New StringBuilder
    ''' <summary>
    ''' Builds the caption as "Nº A, Nº B" and then blocks until a button sets DialogResult or the
    ''' form is closed.
    ''' </summary>
    Public Function AbrirFormulario() As DialogResult
        Me.Text = "Gestión de Factura"
        For Each drFactura As DataRow In dtFactura.Select
            lblFactura2.Text = lblFactura2.Text & "Nº " & drFactura("NFactura") & ", "
        Next

        ' Each row appends a trailing ", ", so the last two characters are cut off.
        lblFactura2.Text = lblFactura2.Text.Substring(0, lblFactura2.Text.Length - 2)
        ShowDialog()
        Return Me.DialogResult
    End Function

    Private Sub btnAbrir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbrir.Click
        ' Setting DialogResult on a modal form closes it, so the dialog goes away once the invoice
        ' form is opened.
        ExpertisApp.OpenForm("MFACTV", New NumberFilterItem("IDFactura", FilterOperator.Equal, dtFactura.Rows(0)("IDFactura")), Nothing, Nothing)
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimir.Click
        ' DialogResult is set first, so the dialog reports OK even when the table has no rows and
        ' nothing is printed.
        Me.DialogResult = DialogResult.OK

        If dtFactura.Rows.Count > 0 Then
            Dim DataResult As Cyrinex.Expertis.Business.Negocio.FacturaVentaCabecera.DataResultGenerarFacturaTPV = New FacturaVentaCabecera.DataResultGenerarFacturaTPV
            ' Generation runs through ExpertisApp.ExecuteTask, and its FacturaTPV table feeds the
            ' ticket layout below.
            DataResult = ExpertisApp.ExecuteTask(Of Integer, Cyrinex.Expertis.Business.Negocio.FacturaVentaCabecera.DataResultGenerarFacturaTPV)(AddressOf Cyrinex.Expertis.Business.Negocio.FacturaVentaCabecera.GenerarFacturaTPV, MIntIDAlbaran)
            Call ImprimirFacturaTPV(DataResult.FacturaTPV)
            Me.Close()
        End If

    End Sub
    ''' <summary>
    ''' Runs on the thread started by ImprimirFacturaTPV and sends the whole buffer as one print job
    ''' followed by a paper cut. Any exception here, whatever its cause, is shown as a warning that
    ''' the OPOS package is not installed.
    ''' </summary>
    Private Sub EnviarImpresora()
        Try

            Dim impr As New Impresora

            impr.Open(1000)
            impr.Imprimir(FacturaIMP.ToString, "")
            impr.Cortar(90)
            impr.close()
        Catch ex As System.Exception
            ExpertisApp.GenerateMessage("Error: No se ha hecho la instalación del paquete OPOS de microsoft para llevar a cabo la impresión.|No se puede llevar a cabo la impresión.", MessageBoxButtons.OK, MessageBoxIcon.Warning, vbCrLf)
        End Try
    End Sub
    Public Sub ImprimirFacturaTPV(ByVal dtFacturatpv As DataTable)
        ' The parameter picks the output. OPOS builds the text in memory and prints it on a
        ' separate thread, so the dialog is not held up. The other branch goes through a text file
        ' and the Windows print spooler.
        If (New Parametro).TPVTicketsOPOS Then

            ' The thread is created here but started only after the buffer is complete, because
            ' EnviarImpresora reads FacturaIMP as it stands when it runs.
            Dim nuevoproceso As New Thread(AddressOf EnviarImpresora)

            ' Empties the shared buffer so a second print from the same form does not repeat the
            ' previous ticket.
            FacturaIMP.Remove(0, FacturaIMP.Length)

            FacturaIMP.AppendLine()
            ' Company and customer header fields come only from row 0; the table repeats them on
            ' every line row.
            FacturaIMP.AppendLine(String.Format("{0,-23}", dtFacturatpv.Rows(0)("DescEmpresa"), 23))
            FacturaIMP.AppendLine(String.Format("{0,-26}", dtFacturatpv.Rows(0)("Direccion"), 26))
            FacturaIMP.AppendLine(dtFacturatpv.Rows(0)("CodPostal") & " " & dtFacturatpv.Rows(0)("Poblacion"))
            FacturaIMP.AppendLine(dtFacturatpv.Rows(0)("Provincia"))
            FacturaIMP.AppendLine("TELEFONO:  " & dtFacturatpv.Rows(0)("Telefono"))
            FacturaIMP.AppendLine("N.I.F.: " & dtFacturatpv.Rows(0)("Cif"))
            FacturaIMP.AppendLine()
            FacturaIMP.AppendLine("CLIENTE:")
            FacturaIMP.AppendLine(dtFacturatpv.Rows(0)("RazonSocialClte"))
            FacturaIMP.AppendLine(dtFacturatpv.Rows(0)("DireccionClte"))
            FacturaIMP.AppendLine(dtFacturatpv.Rows(0)("CodPostalClte") & " " & dtFacturatpv.Rows(0)("PoblacionClte"))
            FacturaIMP.AppendLine(dtFacturatpv.Rows(0)("ProvinciaClte"))
            FacturaIMP.AppendLine("N.I.F.:  " & dtFacturatpv.Rows(0)("CifCliente"))
            FacturaIMP.AppendLine()
            FacturaIMP.AppendLine("FECHA  :  " & dtFacturatpv.Rows(0)("FechaFactura"))
            FacturaIMP.AppendLine("FACTURA:  " & dtFacturatpv.Rows(0)("NFactura"))
            FacturaIMP.AppendLine()
            FacturaIMP.AppendLine("----------------------------------------")
            ' Each line is 40 characters wide to match the ruler: description 14, quantity 3,
            ' price 8, discount 3 and amount 8, joined by four single spaces.
            FacturaIMP.AppendLine("ARTICULO         UNID. PREC. DTO.   IMP.")
            FacturaIMP.AppendLine("----------------------------------------")
            Dim drLinea As DataRow
            For Each drLinea In dtFacturatpv.Rows
                ' Strings.Left truncates after padding, so an over-long value is cut rather than
                ' pushing later columns right. For example, "Tornillo hexagonal M8" prints as
                ' "Tornillo hexag".
                FacturaIMP.AppendLine(Strings.Left(String.Format("{0,-14}", drLinea("DescArticulo")), 14) & " " & Strings.Left(String.Format("{0,3}", Format(drLinea("Cantidad"), "#0")), 3) & " " & Strings.Left(String.Format("{0,8}", Format(drLinea("Precio"), "#,0.00")), 8) & " " & Strings.Left(String.Format("{0,3}", Format(drLinea("Dto1"), "#0")), 3) & " " & Strings.Left(String.Format("{0,8}", Format(drLinea("Importe"), "#,0.00")), 8))
            Next
            FacturaIMP.AppendLine("----------------------------------------")
            FacturaIMP.AppendLine()
            FacturaIMP.AppendLine("   TOTAL  : " & Strings.Left(String.Format("{0,8}", Format(dtFacturatpv.Rows(0)("ImpLineas"), "#,0.00")), 8))
            FacturaIMP.AppendLine()
            FacturaIMP.AppendLine("----------------------------------------")
            FacturaIMP.AppendLine("IVA:             BASE    %          IVA")
            FacturaIMP.AppendLine("----------------------------------------")
            ' VAT summary line: the base is left-aligned in 14 characters, followed by the rate
            ' from "factor" and the VAT amount right-aligned in 11 characters.
            FacturaIMP.AppendLine(Strings.Left(String.Format("{0,-14}", Format(dtFacturatpv.Rows(0)("ImpLineas"), "#,0.00")), 14) & "  " & String.Format("{0,3}", Format(dtFacturatpv.Rows(0)("factor"), "#0.00")) & "   " & String.Format("{0,11}", (Trim(Format(dtFacturatpv.Rows(0)("ImpIva"), "#,0.00")))))
            FacturaIMP.AppendLine()
            FacturaIMP.AppendLine("TOTAL FACTURA:       " & LTrim(Format(dtFacturatpv.Rows(0)("ImpTotal"), "#,0.00")))
            FacturaIMP.AppendLine()
            FacturaIMP.AppendLine()
            FacturaIMP.AppendLine()
            FacturaIMP.AppendLine()
            ' Starting here, once every line is appended, is what makes the buffer safe to read on
            ' the other thread.
            nuevoproceso.Start()
        Else
            ' Produces a name such as "<app path>\FacturaVtaTPVTicket-C1-2". Each suffix is added
            ' only when its value is non-empty. PrintPageTicket rebuilds the same name, so both
            ' places must change together.
            Dim nombreFichero As String = ExpertisApp.Path() & "\FacturaVtaTPVTicket"
            If Length(MCentroGest) > 0 Then
                nombreFichero = nombreFichero & "-" & MCentroGest
            End If
            If Length(MCaja) > 0 Then
                nombreFichero = nombreFichero & "-" & MCaja
            End If
            ' The old file is removed because the writer below opens in append mode, and a
            ' leftover ticket would otherwise be printed again.
            If File.Exists(nombreFichero & ".txt") Then
                File.Delete(nombreFichero & ".txt")
            End If
            Dim OpenFicheroSplitter As StreamWriter = New StreamWriter(nombreFichero & ".txt", True, System.Text.Encoding.Default)
            OpenFicheroSplitter.WriteLine()
            OpenFicheroSplitter.WriteLine(String.Format("{0,-23}", dtFacturatpv.Rows(0)("DescEmpresa"), 23))
            OpenFicheroSplitter.WriteLine(String.Format("{0,-26}", dtFacturatpv.Rows(0)("Direccion"), 26))
            OpenFicheroSplitter.WriteLine(dtFacturatpv.Rows(0)("CodPostal") & " " & dtFacturatpv.Rows(0)("Poblacion"))
            OpenFicheroSplitter.WriteLine(dtFacturatpv.Rows(0)("Provincia"))
            OpenFicheroSplitter.WriteLine("TELEFONO:  " & dtFacturatpv.Rows(0)("Telefono"))
            OpenFicheroSplitter.WriteLine("N.I.F.: " & dtFacturatpv.Rows(0)("Cif"))
            OpenFicheroSplitter.WriteLine()
            OpenFicheroSplitter.WriteLine("CLIENTE:")
            OpenFicheroSplitter.WriteLine(dtFacturatpv.Rows(0)("RazonSocialClte"))
            OpenFicheroSplitter.WriteLine(dtFacturatpv.Rows(0)("DireccionClte"))
            OpenFicheroSplitter.WriteLine(dtFacturatpv.Rows(0)("CodPostalClte") & " " & dtFacturatpv.Rows(0)("PoblacionClte"))
            OpenFicheroSplitter.WriteLine(dtFacturatpv.Rows(0)("ProvinciaClte"))
            OpenFicheroSplitter.WriteLine("N.I.F.:  " & dtFacturatpv.Rows(0)("CifCliente"))
            OpenFicheroSplitter.WriteLine()
            OpenFicheroSplitter.WriteLine("FECHA  :  " & dtFacturatpv.Rows(0)("FechaFactura"))
            OpenFicheroSplitter.WriteLine("FACTURA:  " & dtFacturatpv.Rows(0)("NFactura"))
            OpenFicheroSplitter.WriteLine()
            OpenFicheroSplitter.WriteLine("----------------------------------------")
            OpenFicheroSplitter.WriteLine("ARTICULO         UNID. PREC. DTO.   IMP.")
            OpenFicheroSplitter.WriteLine("----------------------------------------")
            Dim drLinea As DataRow
            For Each drLinea In dtFacturatpv.Rows
                ' Same 40-column line layout as the OPOS branch; the two branches must be kept in
                ' step.
                OpenFicheroSplitter.WriteLine(Strings.Left(String.Format("{0,-14}", drLinea("DescArticulo")), 14) & " " & Strings.Left(String.Format("{0,3}", Format(drLinea("Cantidad"), "#0")), 3) & " " & Strings.Left(String.Format("{0,8}", Format(drLinea("Precio"), "#,0.00")), 8) & " " & Strings.Left(String.Format("{0,3}", Format(drLinea("Dto1"), "#0")), 3) & " " & Strings.Left(String.Format("{0,8}", Format(drLinea("Importe"), "#,0.00")), 8))
            Next
            OpenFicheroSplitter.WriteLine("----------------------------------------")
            OpenFicheroSplitter.WriteLine()
            OpenFicheroSplitter.WriteLine("   TOTAL  : " & Strings.Left(String.Format("{0,8}", Format(dtFacturatpv.Rows(0)("ImpLineas"), "#,0.00")), 8))
            OpenFicheroSplitter.WriteLine()
            OpenFicheroSplitter.WriteLine("----------------------------------------")
            OpenFicheroSplitter.WriteLine("IVA:             BASE    %          IVA")
            OpenFicheroSplitter.WriteLine("----------------------------------------")
            OpenFicheroSplitter.WriteLine(Strings.Left(String.Format("{0,-14}", Format(dtFacturatpv.Rows(0)("ImpLineas"), "#,0.00")), 14) & "  " & String.Format("{0,3}", Format(dtFacturatpv.Rows(0)("factor"), "#0.00")) & "   " & String.Format("{0,11}", (Trim(Format(dtFacturatpv.Rows(0)("ImpIva"), "#,0.00")))))
            OpenFicheroSplitter.WriteLine()
            OpenFicheroSplitter.WriteLine("TOTAL FACTURA:       " & LTrim(Format(dtFacturatpv.Rows(0)("ImpTotal"), "#,0.00")))
            OpenFicheroSplitter.WriteLine()
            OpenFicheroSplitter.WriteLine()
            OpenFicheroSplitter.WriteLine()
            OpenFicheroSplitter.WriteLine()
            ' The file must be closed before Print, because PrintPageTicket opens it for reading.
            OpenFicheroSplitter.Close()

            Dim pDoc As New System.Drawing.Printing.PrintDocument
            ' Zero top, left and right margins let the narrow ticket use the full paper width; the
            ' bottom margin is left at its default.
            pDoc.DefaultPageSettings.Margins.Top = 0
            pDoc.DefaultPageSettings.Margins.Left = 0
            pDoc.DefaultPageSettings.Margins.Right = 0
            AddHandler pDoc.PrintPage, AddressOf PrintPageTicket
            pDoc.DocumentName = nombreFichero & ".txt"
            ' An empty stringToPrint tells PrintPageTicket to load the file on the first page.
            stringToPrint = Nothing
            ' Print is synchronous, so the file has already been read by the time it is deleted
            ' below.
            pDoc.Print()
            RemoveHandler pDoc.PrintPage, AddressOf PrintPageTicket
            pDoc.Dispose()
            If File.Exists(nombreFichero & ".txt") Then
                File.Delete(nombreFichero & ".txt")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prints one page per call. It measures how many characters fit inside the margin bounds,
    ''' draws them, removes them from stringToPrint, and asks for another page while text remains.
    ''' </summary>
    Private Sub PrintPageTicket(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        ' Declare variables and fonts.
        Dim nChars As Integer = 0
        Dim nLines As Integer = 0
        Dim MyFont As Font = New Font("Courier New", 8)
        Dim nombreFichero As String = ExpertisApp.Path() & "\FacturaVtaTPVTicket"
        If Length(MCentroGest) > 0 Then
            nombreFichero = nombreFichero & "-" & MCentroGest
        End If
        If Length(MCaja) > 0 Then
            nombreFichero = nombreFichero & "-" & MCaja
        End If
        ' The file is read only on the first page; later pages work from the remainder kept in
        ' stringToPrint.
        If String.IsNullOrEmpty(stringToPrint) Then
            Dim ReadFicheroSplitter As StreamReader = New StreamReader(nombreFichero & ".txt", System.Text.Encoding.Default)
            stringToPrint = ReadFicheroSplitter.ReadToEnd()
            ReadFicheroSplitter.Close()
        End If
        ' nChars is the count of characters that fit in this page's area. For example, with 900
        ' characters and 600 fitting, 300 are carried to a second page.
        e.Graphics.MeasureString(stringToPrint, MyFont, e.MarginBounds.Size, StringFormat.GenericTypographic, nChars, nLines)
        e.Graphics.DrawString(stringToPrint, MyFont, Brushes.Black, e.MarginBounds, StringFormat.GenericTypographic)
        stringToPrint = stringToPrint.Substring(nChars)
        e.HasMorePages = (stringToPrint.Length > 0)
    End Sub

    Private Sub btnImprimirA4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImprimirA4.Click
        Me.DialogResult = DialogResult.OK
        If dtFactura.Rows.Count > 0 Then
            Dim rpt As Report
            ' Opens the IFVATPV report filtered to the first invoice, instead of printing a
            ' ticket.
            rpt = New Report("IFVATPV")
            rpt.Filter.Add("IDFactura", FilterOperator.Equal, dtFactura.Rows(0)("IDFactura"))
            ExpertisApp.OpenReport(rpt)
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Only closes the dialog with OK, without printing or opening anything.
    ''' </summary>
    Private Sub btnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAceptar.Click
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
