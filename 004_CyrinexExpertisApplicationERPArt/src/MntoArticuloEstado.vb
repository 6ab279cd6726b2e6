' Grid form for article states that blocks editing of the IDEstado cell once the current row
' position isn't -1 and that cell already holds a value. Any error during this check also cancels
' the edit and shows its message.
Option Compare Text
Imports Cyrinex.Expertis.Engine.UI
Public Class MntoArticuloEstado

    Public Sub New()
        MyBase.New()
        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
        'Agregar cualquier inicialización después de la llamada a InitializeComponent()
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Try
            With Me.Grid
                Select Case e.Column.Key
                    Case "IDEstado"
                        If ((Not .Row = -1) And (Expertis.Engine.Global.Length(Grid.Value("IDEstado")) > 0)) Then
                            e.Cancel = True
                        End If
                End Select
            End With
        Catch ex As Exception
            e.Cancel = True
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
