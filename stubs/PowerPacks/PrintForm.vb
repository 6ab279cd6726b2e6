' Stand-in: the Visual Basic Power Packs' PrintForm (Microsoft.VisualBasic.PowerPacks.Printing), which
' is not to be had here: it prints the picture of a form's client area on one page, to the printer or
' through a preview. Only the members the vineyards' diagram (BdgDgrmFinca) uses.

Namespace Global.Microsoft.VisualBasic.PowerPacks.Printing

    Public Class PrintForm
        Public Enum PrintOption
            CompatibleModeClientAreaOnly
        End Enum

        Private ReadOnly mDocumento As New PrintDocument
        Private mImagen As Bitmap

        Public Property PrintAction As PrintAction = PrintAction.PrintToPrinter
        Public Property Form As System.Windows.Forms.Form

        Public Property DocumentName() As String
            Get
                Return mDocumento.DocumentName
            End Get
            Set(ByVal value As String)
                mDocumento.DocumentName = value
            End Set
        End Property

        Public ReadOnly Property PrinterSettings() As PrinterSettings
            Get
                Return mDocumento.PrinterSettings
            End Get
        End Property

        ''' <summary>Prints the client area of the form as it is drawn now, fitted to the page's margins.</summary>
        Public Sub Print(ByVal printForm As System.Windows.Forms.Form, ByVal printFormOption As PrintOption)
            Using todo As New Bitmap(printForm.Width, printForm.Height)
                printForm.DrawToBitmap(todo, New Rectangle(0, 0, printForm.Width, printForm.Height))
                Dim origen As Point = printForm.PointToScreen(Point.Empty)
                Dim area As New Rectangle(origen.X - printForm.Left, origen.Y - printForm.Top, printForm.ClientSize.Width, printForm.ClientSize.Height)
                area.Intersect(New Rectangle(0, 0, todo.Width, todo.Height))
                mImagen = todo.Clone(area, todo.PixelFormat)
            End Using
            mDocumento.DefaultPageSettings.Landscape = mDocumento.PrinterSettings.DefaultPageSettings.Landscape
            AddHandler mDocumento.PrintPage, AddressOf ImprimirPagina
            Try
                If PrintAction = PrintAction.PrintToPreview Then
                    Using dlg As New System.Windows.Forms.PrintPreviewDialog
                        dlg.Document = mDocumento
                        dlg.ShowDialog(printForm)
                    End Using
                Else
                    mDocumento.PrinterSettings.PrintToFile = (PrintAction = PrintAction.PrintToFile)
                    mDocumento.Print()
                End If
            Finally
                RemoveHandler mDocumento.PrintPage, AddressOf ImprimirPagina
            End Try
        End Sub

        Private Sub ImprimirPagina(ByVal sender As Object, ByVal e As PrintPageEventArgs)
            Dim m As Rectangle = e.MarginBounds
            Dim escala As Single = Math.Min(CSng(m.Width / mImagen.Width), CSng(m.Height / mImagen.Height))
            e.Graphics.DrawImage(mImagen, m.X, m.Y, mImagen.Width * escala, mImagen.Height * escala)
            e.HasMorePages = False
        End Sub
    End Class

End Namespace
