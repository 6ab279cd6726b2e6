' Maintenance form for the IDEficacia grid; the key stays editable only while the grid's current
' row is -1.
Option Compare Text

'Eficacia---------------------------------------------------------
Partial Public Class BdgMntoEficacia

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

    Protected Overridable Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "IDEficacia"
                ' On any other row, edits to IDEficacia are cancelled; other columns are not
                ' checked here.
                If Grid.Row <> -1 Then
                    e.Cancel = True
                End If
        End Select
    End Sub
End Class
