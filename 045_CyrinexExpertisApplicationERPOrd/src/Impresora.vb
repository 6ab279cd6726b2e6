' Turns the packaging records of one production control ID into a table of box labels and sends
' that table to a report for printing. The constructor sets up the label table's columns and
' records the default printer. GenerarEtiquetas fills the table by splitting each record's
' quantity into full boxes plus a remainder. Both ImprimirEtiquetas overloads bind the table to a
' report and set a printer only when it differs from the default. Option Compare Text makes that
' printer-name comparison case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE

Public Class Impresora

#Region " Atributos "

    Private mIDOFControl As Integer
    Private mPiezasBuenas As Integer
    Private mPiezasCaja As Integer
    Private mPosicionInicial As Integer
    Private mEtiquetas As DataTable
    Private mPrinterName As String
    ''' <summary>
    ''' Used only to read the system default printer's name, which serves as the initial PrinterName
    ''' and as the reference for deciding whether a report needs an explicit printer.
    ''' </summary>
    Private mPrintDocument As New System.Drawing.Printing.PrintDocument

#End Region

#Region " Propiedades "

    Public ReadOnly Property IDOFControl() As Integer
        Get
            Return mIDOFControl
        End Get
    End Property

    Public Property PiezasBuenas() As Integer
        Get
            Return mPiezasBuenas
        End Get
        Set(ByVal Value As Integer)
            mPiezasBuenas = Value
        End Set
    End Property

    Public Property PiezasCaja() As Integer
        Get
            Return mPiezasCaja
        End Get
        Set(ByVal Value As Integer)
            mPiezasCaja = Value
        End Set
    End Property

    Public Property PosicionInicial() As Integer
        Get
            Return mPosicionInicial
        End Get
        Set(ByVal Value As Integer)
            mPosicionInicial = Value
        End Set
    End Property

    Public Property Etiquetas() As DataTable
        Get
            Return mEtiquetas
        End Get
        Set(ByVal Value As DataTable)
            mEtiquetas = Value
        End Set
    End Property

    Public Property PrinterName() As String
        Get
            Return mPrinterName
        End Get
        Set(ByVal Value As String)
            mPrinterName = Value
        End Set
    End Property

#End Region

    Public Sub New(ByVal IDOFControl As Integer)
        MyBase.New()
        mIDOFControl = IDOFControl
        ' A start position of 1 means no blank leading labels, because GenerarEtiquetas adds
        ' PosicionInicial - 1 blank rows.
        mPosicionInicial = 1
        mEtiquetas = New DataTable
        mEtiquetas.Columns.Add("Vacio", GetType(Boolean))
        mEtiquetas.Columns.Add("IDArticulo", GetType(String))
        mEtiquetas.Columns.Add("DescArticulo", GetType(String))
        mEtiquetas.Columns.Add("Cantidad", GetType(Integer))
        mEtiquetas.Columns.Add("fechaMovimiento", GetType(Date))
        mEtiquetas.Columns.Add("Lote", GetType(String))
        mEtiquetas.Columns.Add("IDOperario", GetType(String))
        mEtiquetas.Columns.Add("NivelPlano", GetType(String))
        mPrinterName = mPrintDocument.PrinterSettings.PrinterName
    End Sub

    ''' <summary>
    ''' Generates the labels and then opens the named report; an empty alias does nothing and shows
    ''' no message.
    ''' </summary>
    Public Sub ImprimirEtiquetas(ByVal ReportAlias As String)
        If Len(ReportAlias) > 0 Then
            Me.GenerarEtiquetas()
            If Not mEtiquetas Is Nothing AndAlso mEtiquetas.Rows.Count > 0 Then
                Dim rpt As New Report(ReportAlias)
                ' sólo si es diferente de la impresora predeterminada
                If mPrinterName <> mPrintDocument.PrinterSettings.PrinterName Then
                    rpt.ExportOptions.PrintSettings.PrinterName = mPrinterName
                End If
                rpt.DataSource = mEtiquetas
                ExpertisApp.OpenReport(rpt)
            Else
                ExpertisApp.GenerateMessage("No hay información suficiente para generar etiquetas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the alias overload, this one does not call GenerarEtiquetas, so the table must
    ''' already be filled by an earlier GenerarEtiquetas call or by setting Etiquetas.
    ''' </summary>
    Public Sub ImprimirEtiquetas(ByVal rpt As Report)
        If Not mEtiquetas Is Nothing AndAlso mEtiquetas.Rows.Count > 0 Then
            ' sólo si es diferente de la impresora predeterminada
            If mPrinterName <> mPrintDocument.PrinterSettings.PrinterName Then
                rpt.ExportOptions.PrintSettings.PrinterName = mPrinterName
            End If
            rpt.DataSource = mEtiquetas
            ExpertisApp.OpenReport(rpt)
        Else
            ExpertisApp.GenerateMessage("No hay información suficiente para generar etiquetas.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    ''' <summary>
    ''' Reads the view rows for mIDOFControl and appends label rows to mEtiquetas, which is not
    ''' cleared here, so a second call adds the labels again. Returns the same table instance the
    ''' class holds.
    ''' </summary>
    Public Function GenerarEtiquetas() As DataTable
        Dim cantRestante As Integer
        Dim i, j As Integer
        Dim dt As DataTable
        Dim row, rowetiq As DataRow
        Dim be As New DataEngine
        Dim f As New NumberFilterItem("IDOFControl", mIDOFControl)
        dt = be.RetrieveData("vRptEtiquetasEmpaquetado", Nothing, f, Nothing, False)
        ' With no source rows, no blank leading labels are added either, and the table is returned
        ' unchanged.
        If dt.Rows.Count > 0 Then
            ' Inicialmente, si la posición inicial es mayor que uno, se deben generar etiquetas en blanco.
            If (mPosicionInicial > 1) Then
                ' For example, PosicionInicial 3 adds two Vacio rows, so the first real label is
                ' the third row.
                For j = 1 To mPosicionInicial - 1
                    row = mEtiquetas.NewRow()
                    row("Vacio") = True
                    mEtiquetas.Rows.Add(row)
                Next
            End If
            ' Generar el resto de etiquetas
            For Each row In dt.Rows
                ' Example with PiezasCaja 10: Cantidad 7 gives i = 0 and a remainder of 7, so one
                ' label of 7; Cantidad 25 gives i = Int(2.5) = 2 and a remainder of 5, so two
                ' labels of 10 and one of 5.
                If row("Cantidad") < mPiezasCaja Then
                    i = 0
                    cantRestante = row("Cantidad")
                ElseIf mPiezasCaja <> 0 Then
                    i = Int(row("Cantidad") / mPiezasCaja)
                    cantRestante = row("Cantidad") Mod mPiezasCaja
                End If
                ' Adds one full-box label for each whole box; when i is 0 the loop body does not
                ' run.
                For j = i To 1 Step -1
                    rowetiq = mEtiquetas.NewRow()
                    rowetiq("Vacio") = False
                    rowetiq("IDArticulo") = row("IDArticulo")
                    rowetiq("DescArticulo") = row("DescArticulo")
                    rowetiq("Lote") = row("Lote")
                    rowetiq("Cantidad") = mPiezasCaja
                    rowetiq("FechaMovimiento") = row("FechaMovimiento")
                    rowetiq("IdOperario") = row("IdOperario")
                    rowetiq("NivelPlano") = row("NivelPlano")
                    mEtiquetas.Rows.Add(rowetiq)
                Next
                ' A quantity that is an exact multiple, such as 20 with boxes of 10, leaves no
                ' remainder and adds no partial label.
                If cantRestante > 0 Then
                    rowetiq = mEtiquetas.NewRow()
                    rowetiq("Vacio") = False
                    rowetiq("IDArticulo") = row("IDArticulo")
                    rowetiq("DescArticulo") = row("DescArticulo")
                    rowetiq("Lote") = row("Lote")
                    rowetiq("Cantidad") = cantRestante
                    rowetiq("FechaMovimiento") = row("FechaMovimiento")
                    rowetiq("IdOperario") = row("IdOperario")
                    rowetiq("NivelPlano") = row("NivelPlano")
                    mEtiquetas.Rows.Add(rowetiq)
                End If
            Next
        End If
        Return mEtiquetas
    End Function

End Class
