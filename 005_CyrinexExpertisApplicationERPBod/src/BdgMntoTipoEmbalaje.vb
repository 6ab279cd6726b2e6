' Maintains packaging types in an editable grid. Adding a record is cancelled when the ID is
' empty, or when the bound table already holds a row with that ID. The ID column can be edited
' only while the grid's row position is -1, so the key of a listed record cannot be changed.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports System.ComponentModel

Public Class BdgMntoTipoEmbalaje
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

    Private Sub Grid_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Grid.AddingRecord
        If Length(DirectCast(Grid, Janus.Windows.GridEX.GridEX).GetValue("IDTipoEmbalaje")) = 0 Then
            ExpertisApp.GenerateMessage("Debe introducir un Tipo de Embalaje", _
                                 MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True

        Else

            Dim dtTable As DataTable = CType(Grid.DataSource, DataTable)

            ' When there is no bound table, or it has no rows, the duplicate check is skipped and
            ' the record is accepted.
            If Not dtTable Is Nothing AndAlso dtTable.Rows.Count > 0 Then
                Dim rwExistente As DataRow()
                ' Single quotes are doubled so the ID stays a valid literal in the filter
                ' expression; O'X becomes 'O''X'.
                rwExistente = dtTable.Select("IDTipoEmbalaje = '" & Replace(CStr(DirectCast(Grid, Janus.Windows.GridEX.GridEX).GetValue("IDTipoEmbalaje")), "'", "''") & "'")
                If rwExistente.Length > 0 Then
                    ' The entered ID is passed along with the warning text.
                    ExpertisApp.GenerateMessage("Ya se ha introducido el tipo de embalaje |.", _
                                MessageBoxButtons.OK, MessageBoxIcon.Warning, _
                                DirectCast(Grid, Janus.Windows.GridEX.GridEX).GetValue("IDTipoEmbalaje"))
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Dim strColumnName As String = e.Column.Key

        Select Case strColumnName
            Case "IDTipoEmbalaje"
                ' On any row position other than -1, editing the ID cell is cancelled.
                If DirectCast(Grid, Janus.Windows.GridEX.GridEX).Row <> -1 Then
                    e.Cancel = True
                End If
        End Select

    End Sub
End Class
