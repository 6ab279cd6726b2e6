' Maintenance form for the IDEspecie grid; the key stays editable only while the grid's current
' row is -1.
Option Compare Text

'Especie------------------------------------------------------
Partial Public Class BdgMntoEspecie

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

    Protected Overridable Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "IDEspecie"
                ' On any other row, edits to IDEspecie are cancelled; other columns are not
                ' checked here.
                If Grid.Row <> -1 Then
                    e.Cancel = True
                End If
        End Select
    End Sub
End Class
