' Maintains banks in a grid where IDBanco can be typed only when the grid's current row index is
' -1.
Option Compare Text

Public Class MntoBancos
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

#Region "Cargar datos automáticamente en el Grid"

    ''' <summary>
    ''' Any other row index cancels the IDBanco edit; an exception also cancels the edit and shows
    ''' its message.
    ''' </summary>
    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Try
            With Me.Grid
                Select Case e.Column.Key
                    Case "IDBanco"
                        e.Cancel = (.Row <> -1)
                End Select
            End With
        Catch ex As System.Exception
            e.Cancel = True
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

End Class
