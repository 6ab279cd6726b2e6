' Shows a table of process log rows in a grid and marks each row as succeeded or failed by whether
' its MessageError field is empty. Clicking the Message column opens the full error text in a
' read-only text window. Callers set DataSource and VerButtons before showing the form. The two
' navigation buttons call GaiaNetExchange and then close the form, and Escape or the close button
' just close it.
Option Compare Text
Imports Cyrinex.Expertis.Engine

Public Class LogDataGAIA
    ' Declaro las constantes de los iconos de la lista de imágenes asignada
    ' al control GridDataGAIA
    Private Enum IconIndex
        ProcessOK = 0
        ProcessNotOK = 1
    End Enum
    ''' <summary>
    ''' Hands the table straight to the grid; the getter casts back, so it returns Nothing when no
    ''' table has been assigned.
    ''' </summary>
    Public Property DataSource() As DataTable
        Get
            Return CType(GridDataGAIA.DataSource, DataTable)
        End Get
        Set(ByVal Value As DataTable)
            GridDataGAIA.DataSource = Value
        End Set
    End Property
    ''' <summary>
    ''' Write-only; shows or hides both GAIA navigation buttons together.
    ''' </summary>
    Public WriteOnly Property VerButtons() As Boolean
        Set(ByVal Value As Boolean)
            BtnIrControlGAIA.Visible = Value
            BtnIrWebGAIA.Visible = Value
        End Set
    End Property
    Private Sub LogDataGAIA_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Pulso Escape para salir a la ventana principal
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub GridDataGAIA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridDataGAIA.Click
        Dim aColumn As Janus.Windows.GridEX.GridEXColumn = GridDataGAIA.ColumnFromPoint
        If Not IsNothing(aColumn) Then
            Dim aArea As Janus.Windows.GridEX.GridArea = GridDataGAIA.HitTest
            ' A click on a Message cell or on its header both open the window, reading
            ' MessageError from the grid's current row.
            If aArea = Janus.Windows.GridEX.GridArea.Cell Or _
              aArea = Janus.Windows.GridEX.GridArea.ColumnHeader Then
                Select Case aColumn.Key
                    Case "Message"
                        ' Muestro el contenido completo de MessageError en una ventana de texto 
                        ' para verlo bien y que no me corte el texto  
                        Dim aWin As New CommonClasses.FormularioTexto
                        ' Appending String.Empty makes a missing value an empty string, so Texto
                        ' always receives a string.
                        aWin.Texto = GridDataGAIA.GetValue("MessageError") & String.Empty
                        aWin.SoloLectura = True
                        aWin.ShowDialog()
                        ' ShowDialog does not dispose the form, so it is released here once the
                        ' dialog closes.
                        aWin.Dispose()
                End Select
            End If
        End If
    End Sub

    Private Sub GridDataGAIA_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridDataGAIA.FormattingRow
        ' A row with an empty MessageError counts as OK; any text marks it as failed.
        If Length(e.Row.Cells("MessageError").Value) = 0 Then
            e.Row.Cells("Icon").ImageIndex = IconIndex.ProcessOK
            ' An ImageIndex of -1 leaves the Message cell without an image.
            e.Row.Cells("Message").ImageIndex = -1
        Else
            e.Row.Cells("Icon").ImageIndex = IconIndex.ProcessNotOK
            e.Row.Cells("Message").ImageIndex = 3
        End If
    End Sub

    Private Sub BtnCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCerrar.Click
        Me.Close()
    End Sub

    Private Sub BtnIrWebGAIA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnIrWebGAIA.Click
        ' Each button runs its GAIA action first and closes this form only after the call returns.
        GaiaNetExchange.GoWebGAIA()
        Me.Close()
    End Sub

    Private Sub BtnIrControlGAIA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnIrControlGAIA.Click
        GaiaNetExchange.OpenControlGAIA()
        Me.Close()
    End Sub
End Class
