' Form whose only added behaviour blocks editing the IDNivel column of Grid once the current row
' already holds a value.
Option Compare Text
Imports Cyrinex.Expertis.Engine.[Global]

Public Class MntoNivelFormacion

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        With Grid
            Select Case e.Column.Key
                Case "IDNivel"
                    ' A row with an empty IDNivel can still have it typed in.
                    e.Cancel = ((.Row <> -1) And Length(.Value(e.Column.Key)) > 0)
            End Select
        End With
    End Sub

End Class
