' Stops edits to the NifEntidad grid column except when Grid.Row is -1; Option Compare Text makes
' the column key match regardless of letter case.
Option Compare Text

Imports System.Windows.Forms

Imports Janus.Windows.GridEX

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.SII
Imports Cyrinex.Expertis.Engine.UI

Public Class MntoEntidadSucedida

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As EditingCellEventArgs) Handles Grid.EditingCell
        Dim key As String = e.Column.Key

        ' Any other column key leaves e.Cancel unchanged.
        Select Case key
            Case "NifEntidad"
                'No se permite modificar esta columna
                e.Cancel = (Grid.Row <> -1)
        End Select
    End Sub

End Class
