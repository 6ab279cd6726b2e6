' Maintenance form whose variable grid gets zero defaults for Maximo and Minimo whenever it takes
' focus, and keeps those two columns closed to editing. IDVariable can be edited, with an ellipsis
' button, only while the grid's current row is -1. A record being added or updated gets an Orden
' if it has none.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.PowerPacks
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DatosServidor
Imports Cyrinex.Expertis.Engine.UI
Imports System.ComponentModel

Public Class BdgAnalisis
    Inherits SimpleMnto

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub jsGridBdgAnalisisVariable_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles jsGridBdgAnalisisVariable.GotFocus

        With jsGridBdgAnalisisVariable
            .Columns("Maximo").DefaultValue = 0
            .Columns("Minimo").DefaultValue = 0
        End With

    End Sub

    Private Sub jsGridBdgAnalisisVariable_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jsGridBdgAnalisisVariable.EditingCell

        ' Option Compare Text makes these column-key matches case-insensitive.
        Select Case e.Column.Key
            Case "IDVariable"
                ' On any other row the edit is cancelled and the ellipsis button is removed.
                If jsGridBdgAnalisisVariable.Row = -1 Then
                    jsGridBdgAnalisisVariable.Columns(e.Column.Index).EditType = EditType.TextBox
                    jsGridBdgAnalisisVariable.Columns(e.Column.Index).ButtonStyle = ButtonStyle.Ellipsis
                Else
                    e.Cancel = True
                    jsGridBdgAnalisisVariable.Columns(e.Column.Index).ButtonStyle = ButtonStyle.NoButton
                End If
            Case "Maximo", "Minimo"
                ' Every edit of these two cells is cancelled, so they keep the zero default.
                e.Cancel = True
        End Select

    End Sub

    Private Sub jsGridBdgAnalisisVariable_Adding_UpdatingRecord(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles jsGridBdgAnalisisVariable.UpdatingRecord, jsGridBdgAnalisisVariable.AddingRecord
        With jsGridBdgAnalisisVariable
            ' When Orden has zero length, it gets the row count plus one. For example, with 3 rows
            ' it becomes 4. An Orden that was already entered is kept.
            If 0 = Length(.GetValue("Orden")) Then
                .SetValue("Orden", .RowCount + 1)
            End If
        End With
    End Sub

End Class
