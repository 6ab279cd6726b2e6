' Guards the IDMaterialAnalizado column, letting an edit on it go ahead only when the grid's
' current row is -1.
Option Compare Text
Option Strict On
Option Explicit On

Imports Janus.Windows

Public Class BdgMntoMaterialAnalizado

    Protected Overridable Sub Grid_EditingCell(ByVal sender As Object, ByVal e As GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            ' Option Compare Text makes this key match ignore case.
            Case "IDMaterialAnalizado"
                If Not CType(Grid, GridEX.GridEX).Row = -1 Then
                    e.Cancel = True
                End If
            Case Else
        End Select
    End Sub
End Class
