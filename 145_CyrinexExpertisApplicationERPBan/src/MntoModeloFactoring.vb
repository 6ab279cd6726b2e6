' Maintains factoring models in a grid whose rows come from a DataTable. Tipo can be typed only on
' the new-record row, and both adding and updating a record are cancelled unless ValidarModelo
' passes. ValidarModelo requires Tipo and Descripcion, and for a new record also rejects a Tipo
' already in the table.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports Cyrinex.Expertis.Engine.BE.BusinessEnum
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine

Partial Public Class MntoModeloFactoring

    Public Sub New()

        '
        ' Required for Windows Form Designer support
        '
        InitializeComponent()

    End Sub

    Private Sub Grid_EditingCell(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        With Grid
            Select Case e.Column.Key
                Case "Tipo"
                    ' Tipo is locked on existing rows. On the new row (Row = -1) it stays
                    ' editable, while on row 3 the edit is cancelled.
                    e.Cancel = (.Row <> -1)
            End Select
        End With
    End Sub

    Private Sub Grid_AddingRecord_UpdatingRecord(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Grid.AddingRecord, Grid.UpdatingRecord
        ' One check serves both events, and a False result cancels the add or update.
        e.Cancel = Not Me.ValidarModelo()
    End Sub

    Private Function ValidarModelo() As Boolean
        Dim bValid As Boolean = True
        Dim drSameCode() As DataRow
        With Me.Grid
            ' Appending String.Empty lets a cell with no value count as zero length instead of
            ' failing.
            If Length(.Value("Tipo") & String.Empty) = 0 OrElse Length(.Value("Descripcion") & String.Empty) = 0 Then
                ExpertisApp.GenerateMessage("El Tipo y la Descripción son campos obligatorios.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                bValid = False
            Else
                Dim dt As DataTable = CType(.DataSource, DataTable)
                Dim flt As New Filter
                flt.Clear()
                flt.Add(New StringFilterItem("Tipo", .Value("Tipo") & String.Empty))
                ' The Tipo filter is composed into DataTable.Select syntax, so any matching row
                ' comes back, including the row being updated.
                drSameCode = dt.Select(flt.Compose(New AdoFilterComposer))
                ' When adding (Grid.Row is -1), any row in the grid's table with the same Tipo rejects the record.
                If .Row = -1 AndAlso Not IsNothing(drSameCode) AndAlso drSameCode.Length > 0 Then
                    ExpertisApp.GenerateMessage("El Tipo introducido ya existe.", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                    bValid = False
                End If
            End If
        End With
        Return bValid
    End Function

End Class
