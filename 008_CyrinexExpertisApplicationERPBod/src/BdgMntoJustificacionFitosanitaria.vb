' Runs the designer setup and keeps the IDJustificacionFitosanitaria column editable only while
' the grid's Row property is -1.
Option Compare Text
Option Strict On
Option Explicit On

Imports Janus.Windows

Public Class BdgMntoJustificacionFitosanitaria

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overridable Sub Grid_EditingCell(ByVal sender As Object, ByVal e As GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "IDJustificacionFitosanitaria"
                ' Cancelling here drops the edit for every other row.
                If Not CType(Grid, GridEX.GridEX).Row = -1 Then
                    e.Cancel = True
                End If
            Case Else
        End Select
    End Sub
End Class
