' Shows the status history of one document. The caller fills the document id, sender, receiver and
' a history DataTable through write-only properties, and the Load handler copies them once into
' the text boxes and the grid. As the grid formats each row, the current and prior status columns
' become image indexes on two icon cells. Option Compare Text makes the string tests in the Select
' Case blocks ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Engine.CE
Imports Janus.Windows.GridEX

Public Class frmHistoricoDocumentGAIA

#Region " Atributos "

    ''' <summary>
    ''' These fields are set only through the write-only properties and read once by LoadData at
    ''' Load, so values set after the form loads are not shown.
    ''' </summary>
    Dim MyIDDocumento As Integer
    Dim MyEmisor As String
    Dim MyReceptor As String
    Dim MyDtGrid As DataTable

#End Region

#Region " Propiedades "
    Public WriteOnly Property Emisor() As String
        Set(ByVal Value As String)
            MyEmisor = Value
        End Set
    End Property

    Public WriteOnly Property Receptor() As String
        Set(ByVal Value As String)
            MyReceptor = Value
        End Set
    End Property

    Public WriteOnly Property IDDocumento() As Integer
        Set(ByVal Value As Integer)
            MyIDDocumento = Value
        End Set
    End Property

    Public WriteOnly Property DatosGrid() As DataTable
        Set(ByVal Value As DataTable)
            MyDtGrid = Value
        End Set
    End Property
#End Region

#Region " Funciones Privadas"

    Private Sub LoadData()
        ' The integer id is shown as its decimal text, so 42 appears as "42".
        Me.TxtDocumento.Text = MyIDDocumento
        Me.TxtEmisor.Text = MyEmisor
        Me.TxtReceptor.Text = MyReceptor
        ' The grid needs cells named SuperStatusCurrent, InnerStatusCurrent, SuperStatusPrior,
        ' InnerStatusPrior, IconEstadoActual and IconEstadoAnterior, because the row formatting
        ' handler reads and writes them by name.
        Me.GrdHistorial.DataSource = MyDtGrid
    End Sub


#End Region

#Region " Eventos "

    Private Sub frmHistoricoDocumentGAIA_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A dialog result already set elsewhere is kept; any close that leaves it as None is
        ' reported to the caller as Cancel.
        If Me.DialogResult = DialogResult.None Then
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub

    Private Sub frmHistoricoDocumentGAIA_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.Escape Then
            Me.Close()
            Exit Sub
        End If
    End Sub

    Private Sub frmHistoricoDocumentGAIA_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadData()
    End Sub

    Private Sub GrdHistorial_FormattingRow(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GrdHistorial.FormattingRow
        ' A DBNull cell value makes CStr throw InvalidCastException.
        Dim SuperStatusCurrent As String = CStr(e.Row.Cells("SuperStatusCurrent").Value).ToLower
        ' The index is 0 for unknown, 1 for new, 2 or 3 for open with an inner state of new or
        ' downloaded, and 4 to 7 for closed with accepted, declined, modified or error. Any other
        ' pair leaves ImageIndex unchanged.
        Select Case SuperStatusCurrent
            Case "unknown"
                e.Row.Cells("IconEstadoActual").ImageIndex = 0
            Case "new"
                e.Row.Cells("IconEstadoActual").ImageIndex = 1
            Case "open"
                Dim InnerStatusCurrent As String = CStr(e.Row.Cells("InnerStatusCurrent").Value).ToLower
                Select Case InnerStatusCurrent
                    Case "new"
                        e.Row.Cells("IconEstadoActual").ImageIndex = 2
                    Case "downloaded"
                        e.Row.Cells("IconEstadoActual").ImageIndex = 3
                End Select
            ' Option Compare Text makes "Closed" match the lowercased value, so a row with
            ' "CLOSED" and "Declined" gets index 5.
            Case "Closed"
                Dim InnerStatusCurrent As String = CStr(e.Row.Cells("InnerStatusCurrent").Value).ToLower
                Select Case InnerStatusCurrent
                    Case "accepted"
                        e.Row.Cells("IconEstadoActual").ImageIndex = 4
                    Case "declined"
                        e.Row.Cells("IconEstadoActual").ImageIndex = 5
                    Case "modified"
                        e.Row.Cells("IconEstadoActual").ImageIndex = 6
                    Case "error"
                        e.Row.Cells("IconEstadoActual").ImageIndex = 7
                End Select
        End Select


        ' The prior state goes through the same mapping and sets the IconEstadoAnterior cell.
        Dim SuperStatusPrior As String = CStr(e.Row.Cells("SuperStatusPrior").Value).ToLower
        Select Case SuperStatusPrior
            Case "unknown"
                e.Row.Cells("IconEstadoAnterior").ImageIndex = 0
            Case "new"
                e.Row.Cells("IconEstadoAnterior").ImageIndex = 1
            Case "open"
                Dim InnerStatusPrior As String = CStr(e.Row.Cells("InnerStatusPrior").Value).ToLower
                Select Case InnerStatusPrior
                    Case "new"
                        e.Row.Cells("IconEstadoAnterior").ImageIndex = 2
                    Case "downloaded"
                        e.Row.Cells("IconEstadoAnterior").ImageIndex = 3
                End Select
            Case "Closed"
                Dim InnerStatusPrior As String = CStr(e.Row.Cells("InnerStatusPrior").Value).ToLower
                Select Case InnerStatusPrior
                    Case "accepted"
                        e.Row.Cells("IconEstadoAnterior").ImageIndex = 4
                    Case "declined"
                        e.Row.Cells("IconEstadoAnterior").ImageIndex = 5
                    Case "modified"
                        e.Row.Cells("IconEstadoAnterior").ImageIndex = 6
                    Case "error"
                        e.Row.Cells("IconEstadoAnterior").ImageIndex = 7
                End Select
        End Select
    End Sub

    Private Sub BtnCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCerrar.Click
        ' When the form is shown with ShowDialog, setting DialogResult closes it with Cancel.
        Me.DialogResult = DialogResult.Cancel
    End Sub
#End Region

End Class
