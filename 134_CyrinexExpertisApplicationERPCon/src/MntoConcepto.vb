' Stops the grid's IDConcepto cell from being edited once it holds a non-blank value, except when
' Row is -1. Text comparison makes the column-key match case-insensitive.
Option Compare Text

Public Class MntoConcepto

    Public Sub New()
        MyBase.New()

        'Llamada necesaria para el Diseñador.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Try
            With Me.Grid
                Select Case e.Column.Key
                    Case "IDConcepto"
                        If Me.Grid.Value("IDConcepto") IsNot Nothing Then
                            If Not Me.Grid.Value("IDConcepto").ToString().Trim() = "" Then
                                ' A Row of -1 still allows the edit even when a value is present.
                                e.Cancel = .Row <> -1
                            End If
                        End If
                End Select
            End With
        Catch ex As Exception
            ' Any error while checking the cell blocks the edit instead of allowing it.
            e.Cancel = True
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
