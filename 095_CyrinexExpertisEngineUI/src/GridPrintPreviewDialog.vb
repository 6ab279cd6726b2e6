' A print preview dialog for a Janus GridEX that adds a confirmation step before printing and a
' page setup button. The constructor finds the first direct child of exact type ToolStrip. It
' redirects that strip's print button and adds a "Config." item. Setting Grid wraps the grid in a
' GridEXPrintDocument that becomes the dialog's Document, and every printed page then gets a
' header.
Imports System.ComponentModel
Imports System.Drawing.Printing

Public Class GridPrintPreviewDialog

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The capture of the toolbar click works in all the framework version.
        For Each ctrl As Control In Me.Controls
            ' The exact type must match, so a control derived from ToolStrip is not picked up.
            If ctrl.GetType() Is GetType(ToolStrip) Then
                Dim toolStrip As ToolStrip = CType(ctrl, ToolStrip)
                CaptureToolBarClick(toolStrip)
                Dim printBtn As ToolStripItem = toolStrip.Items.Add("Config.", Nothing, AddressOf Me.MiButtonClick)
                Exit For

            End If
        Next

    End Sub 'New

    ''' <summary>
    ''' Reflection reads the private static EventClick key of ToolStripItem and the private events
    ''' list of Component. It saves the current Click delegate of "printToolStripButton" and puts
    ''' PrintButtonClick in its place. This depends on those private members and the item name
    ''' existing.
    ''' </summary>
    Private Sub CaptureToolBarClick(ByVal toolStrp As ToolStrip)
        Dim printBtn As ToolStripButton
        'Por defecto
        printBtn = CType(toolStrp.Items("printToolStripButton"), ToolStripButton)

        Dim eventClickStatic As Object
        Dim fieldInfoEventClick As Reflection.FieldInfo

        fieldInfoEventClick = GetType(ToolStripItem).GetField("EventClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)

        eventClickStatic = fieldInfoEventClick.GetValue(Nothing)

        Dim events As EventHandlerList
        Dim eventsFieldInfo As Reflection.FieldInfo
        eventsFieldInfo = GetType(Component).GetField("events", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)

        events = CType(eventsFieldInfo.GetValue(printBtn), EventHandlerList)

        oldPrintEventDelegate = CType(events.Item(eventClickStatic), EventHandler)

        events.Item(eventClickStatic) = New EventHandler(AddressOf PrintButtonClick)

    End Sub


    Private oldPrintEventDelegate As EventHandler

    ''' <summary>
    ''' A PrintDialog comes first; only when it is not cancelled does the saved original handler run
    ''' to do the actual printing.
    ''' </summary>
    Private Sub PrintButtonClick(ByVal sender As Object, ByVal e As EventArgs)

        Dim printDialog As New PrintDialog
        printDialog.Document = Me.Document

        Dim printDialogResult As DialogResult

        printDialogResult = printDialog.ShowDialog(Me)

        If printDialogResult = DialogResult.Cancel Then
            Exit Sub
        End If

        'Aqui se imprime
        If oldPrintEventDelegate IsNot Nothing Then
            oldPrintEventDelegate.Invoke(sender, e)
        End If

    End Sub

    Private Sub MiButtonClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim Config As New PageSetupDialog

        Config.Document = Me.Document

        Dim ConfigResult As DialogResult

        ' The margins read back are treated as thousandths of an inch and converted to hundredths
        ' of a millimetre. For example, 100 (0.1 in) becomes 254. InvalidatePreview then redraws
        ' the preview with the new margins.
        ConfigResult = Config.ShowDialog()
        If ConfigResult = DialogResult.OK Then
            With Config.PageSettings.Margins
                .Bottom = PrinterUnitConvert.Convert(.Bottom, PrinterUnit.ThousandthsOfAnInch, PrinterUnit.HundredthsOfAMillimeter)
                .Left = PrinterUnitConvert.Convert(.Left, PrinterUnit.ThousandthsOfAnInch, PrinterUnit.HundredthsOfAMillimeter)
                .Right = PrinterUnitConvert.Convert(.Right, PrinterUnit.ThousandthsOfAnInch, PrinterUnit.HundredthsOfAMillimeter)
                .Top = PrinterUnitConvert.Convert(.Top, PrinterUnit.ThousandthsOfAnInch, PrinterUnit.HundredthsOfAMillimeter)
            End With
            Me.PrintPreviewControl.InvalidatePreview()
        End If

    End Sub

    Private WithEvents mGridEXPrintDocument As Janus.Windows.GridEX.GridEXPrintDocument

    Public Property Grid() As Janus.Windows.GridEX.GridEX
        Get
            If Me.mGridEXPrintDocument Is Nothing OrElse Me.mGridEXPrintDocument.GridEX Is Nothing Then
                Return Nothing
            Else
                Return Me.mGridEXPrintDocument.GridEX
            End If
        End Get
        Set(ByVal value As Janus.Windows.GridEX.GridEX)
            ' The document is created once and reused when the grid changes later. Collapsed rows
            ' are excluded from printing.
            If Me.mGridEXPrintDocument Is Nothing Then
                Me.mGridEXPrintDocument = New Janus.Windows.GridEX.GridEXPrintDocument()
            End If
            Me.mGridEXPrintDocument.GridEX = value
            Me.mGridEXPrintDocument.PrintCollapsedRows = False
            MyBase.Document = Me.mGridEXPrintDocument
        End Set
    End Property

    Private Sub mGridEXPrintDocument_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles mGridEXPrintDocument.PrintPage
        ' This runs for each page, so the page number in the right header updates as printing
        ' proceeds.
        Me.mGridEXPrintDocument.PageHeaderLeft = ExpertisApp.EnterpriseName
        Me.mGridEXPrintDocument.PageHeaderRight = CStr(Date.Today) + vbCrLf + "Página " + CStr(Me.mGridEXPrintDocument.Page)
    End Sub
End Class
