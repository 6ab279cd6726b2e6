' Grid maintenance form whose only custom rule locks the IDCalificacion column except when the
' grid's current row is -1.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI

Public Class MntoCalificacion
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        With Me.Grid
            Select Case e.Column.Key
                ' Other column keys fall through, so their editing is left unchanged.
                Case "IDCalificacion"
                    ' No se puede editar el ID de Calificación una vez creado
                    e.Cancel = Not (.Row = -1)
            End Select
        End With
    End Sub

End Class
