' Guards the key column IDTipoEnvase of a grid maintenance screen. EditingCell blocks key edits on
' any row other than -1. AddingRecord rejects a new row whose key is blank or already in the
' grid's bound DataTable, and warns the user. Setting e.Cancel is what stops each action.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class MntoEcoTipoEnvase
    Inherits GridMnto

#Region " Codigo añadido "

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "IDTipoEnvase"
                If Grid.Row <> -1 Then
                    'No se puede editar el identificador una vez introducido
                    e.Cancel = True
                End If
        End Select
    End Sub

    Private Sub Grid_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Grid.AddingRecord
        'No se puede introducir un valor de llave primaria en blanco
        Dim rowsRep() As System.Data.DataRow
        Dim tbRep As System.Data.DataTable

        If Length(Grid.GetValue("IDTipoEnvase")) > 0 Then
            ' With no records the duplicate lookup is skipped, so any non-empty first key is
            ' accepted.
            If Grid.RecordCount > 0 Then
                tbRep = Grid.DataSource
                ' Single quotes are doubled so the key stays one filter literal: A'1 becomes
                ' IDTipoEnvase = 'A''1'.
                rowsRep = tbRep.Select("IDTipoEnvase = '" & Replace(CStr(Grid.GetValue("IDTipoEnvase")), "'", "''") & "'")

                If rowsRep.Length > 0 Then
                    Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("El Tipo Envase introducido ya existe en la lista.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    e.Cancel = True
                End If
            End If
        Else
            Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("El Tipo Envase es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            e.Cancel = True
        End If
    End Sub

#End Region
End Class
