' Keeps a numeric ordering column in a bound grid free of duplicates after a user types a
' position. The owner assigns Grid, CampoAOrdenar (ordering column) and CampoClave (key column).
' UpdatingCell stores the row's previous position in ValorAnterior. After a record is added or
' updated, Reordenar shifts or swaps the other rows' positions directly in the underlying
' DataTable.
Option Compare Text
Imports Cyrinex.Expertis.Engine

Public Class Ordenador

#Region " Métodos de reordenación "

    ''' <summary>
    ''' Declared WithEvents, so the three handlers attach to whatever grid is assigned here.
    ''' </summary>
    Public WithEvents Grid As Janus.Windows.GridEX.GridEX
    Public CampoAOrdenar As String
    Public CampoClave As String
    ''' <summary>
    ''' Integer.MinValue marks that no usable previous position is known.
    ''' </summary>
    Public ValorAnterior As Integer

    Public Sub Reordenar(ByVal updatedRow As Janus.Windows.GridEX.GridEXRow)
        If Not updatedRow Is Nothing AndAlso IsNumeric(updatedRow.Cells(CampoAOrdenar).Value) Then
            Dim dt As DataTable
            Dim dv As DataView
            Dim dr As DataRow
            Dim drv As DataRowView
            ' The grid is expected to be bound directly to a DataTable.
            dt = Me.Grid.DataSource

            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                dv = New DataView(dt)
                dv.Sort = CampoAOrdenar
                ' For a new row at position 3, with others at 1, 2, 3, 4 and 6, the rows from 3
                ' upward are visited in order. The old 3 becomes 4, the old 4 becomes 5, and 6
                ' stays because it is neither the last value nor the next one.
                If Me.Grid.GetRow().RowType = Janus.Windows.GridEX.RowType.NewRecord Then
                    ' Alta
                    dv.RowFilter = New NumberFilterItem(Me.CampoAOrdenar, FilterOperator.GreaterOrEqualThan, updatedRow.Cells(Me.CampoAOrdenar).Value).Compose(New AdoFilterComposer)
                    ' Guardamos valor inicial
                    Me.ValorAnterior = CInt(updatedRow.Cells(Me.CampoAOrdenar).Value)
                    For Each drv In dv
                        dr = drv.Row
                        If dr(Me.CampoClave) <> updatedRow.Cells(Me.CampoClave).Value AndAlso IsNumeric(dr(Me.CampoAOrdenar)) Then
                            If dr(Me.CampoAOrdenar) = Me.ValorAnterior Or dr(Me.CampoAOrdenar) = Me.ValorAnterior + 1 Then
                                Me.ValorAnterior = CInt(dr(Me.CampoAOrdenar))
                                dr(Me.CampoAOrdenar) += 1
                            End If
                        End If
                    Next
                ElseIf Me.Grid.GetRow().RowType = Janus.Windows.GridEX.RowType.Record Then
                    ' Modificación
                    Dim configurador As New Filter
                    ' On an edit, another row already holding the new position is looked for.
                    ' Moving a row from 2 to 4 gives the other row at 4 the position 2, and with
                    ' no known previous value it goes to the row count instead, such as 5 for five
                    ' rows.
                    configurador.Add(New NumberFilterItem(Me.CampoAOrdenar, updatedRow.Cells(Me.CampoAOrdenar).Value))
                    configurador.Add(New NumberFilterItem(Me.CampoClave, FilterOperator.NotEqual, updatedRow.Cells(Me.CampoClave).Value))
                    dv.RowFilter = configurador.Compose(New AdoFilterComposer)
                    ' Verificamos que se ha encontrado
                    If dv.Count > 0 Then
                        dr = dv(0).Row
                        If Me.ValorAnterior <> Integer.MinValue Then
                            dr(Me.CampoAOrdenar) = Me.ValorAnterior
                        Else
                            dr(Me.CampoAOrdenar) = dt.Rows.Count
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Protected Overridable Sub Grid_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.RecordUpdated
        Me.Reordenar(Me.Grid.GetRow)
    End Sub

    Protected Overridable Sub Grid_RecordAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.RecordAdded
        Me.Reordenar(Me.Grid.GetRow)
    End Sub

    Protected Overridable Sub Grid_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles Grid.UpdatingCell
        If e.Column.Key = Me.CampoAOrdenar Then
            ' The reset comes first, so a new record or a non-numeric starting value never reuses
            ' a stale position from an earlier edit.
            Me.ValorAnterior = Integer.MinValue
        End If
        If (e.Column.Key = Me.CampoAOrdenar AndAlso Me.Grid.GetRow.RowType = Janus.Windows.GridEX.RowType.Record) AndAlso IsNumeric(e.InitialValue) Then
            Me.ValorAnterior = CInt(e.InitialValue)
        End If
    End Sub

#End Region

End Class
