' Keeps IDOrganoProponente unique in the grid: adding a row whose ID already exists in the bound
' table is cancelled with a warning, and the ID cell cannot be edited unless Grid.Row is -1.
Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Janus.Windows.GridEX
Imports System.ComponentModel

Public Class MntoOrganoProponente

    Private Sub Grid_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Grid.AddingRecord
        Dim dtb As DataTable = CType(CType(Grid, Grid).DataSource, DataTable)
        ' Single quotes are doubled so the filter literal stays valid, e.g. O'X becomes 'O''X'.
        Dim drSrc() As DataRow = dtb.Select("IDOrganoProponente= '" & Replace("" & Grid.GetValue("IDOrganoProponente"), "'", "''") & "'")

        If drSrc.Length > 0 Then
            ExpertisApp.GenerateMessage("El Órgano Proponente | ya existe en la tabla.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, Grid.GetValue("IDOrganoProponente"))
            e.Cancel = True
        End If
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        If Grid.Row <> -1 Then
            If e.Column.Key = "IDOrganoProponente" Then
                e.Cancel = True
            End If
        End If
    End Sub

End Class
