Partial Public Class BdgObraFinca

    ''' <summary>The project and work a node of the works' tree stands for.</summary>
    Private Class TagTrabajo
        Public IDObra As Integer
        Public IDTrabajo As Integer

        Sub New(ByVal intIDObra As Integer, ByVal intIDTrabajo As Integer)
            IDObra = intIDObra
            IDTrabajo = intIDTrabajo
        End Sub
    End Class

#Region " Totales "
    ' Each grid's totals, as TotalesMaterialPrevisto and TotalesModPrevisto do for theirs:
    ' recalculated after every add, change or delete, rounded to mintRedondeoA decimals.

    Private Function TotalColumna(ByVal grid As Cyrinex.Expertis.Engine.UI.Grid, ByVal columna As String) As Double
        Return Global.Cyrinex.Expertis.Engine.Global.xRound(grid.GetTotal(grid.Columns(columna), Janus.Windows.GridEX.AggregateFunction.Sum), mintRedondeoA)
    End Function

    ' A planned grid's four totals; its columns are named after its kind (ImpPrevCentroA, ImpPrevCentroVentaA, ...).
    Private Sub TotalesPrevisto(ByVal grid As Cyrinex.Expertis.Engine.UI.Grid, ByVal clase As String)
        Me.txtTotalPrev.Value = TotalColumna(grid, "ImpPrev" & clase & "A")
        Me.txtTotalPrevVenta.Value = TotalColumna(grid, "ImpPrev" & clase & "VentaA")
        Me.txtTotalReal.Value = TotalColumna(grid, "ImpReal" & clase & "A")
        Me.txtTotalFacturado.Value = TotalColumna(grid, "ImpFact" & clase & "A")
    End Sub

    Private Sub TotalesCentrosPrevisto(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCentrosPrev.RecordAdded, GridCentrosPrev.RecordsDeleted, GridCentrosPrev.RecordUpdated
        TotalesPrevisto(Me.GridCentrosPrev, "Centro")
    End Sub

    Private Sub TotalesGastosPrevisto(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridGastosPrev.RecordAdded, GridGastosPrev.RecordsDeleted, GridGastosPrev.RecordUpdated
        TotalesPrevisto(Me.GridGastosPrev, "Gasto")
    End Sub

    Private Sub TotalesVariosPrevisto(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridVariosPrev.RecordAdded, GridVariosPrev.RecordsDeleted, GridVariosPrev.RecordUpdated
        TotalesPrevisto(Me.GridVariosPrev, "Varios")
    End Sub

    ' A control grid's total: the real amounts of the lines booked against the project.

    Private Sub TotalesMaterialControl(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaterialControl.RecordAdded, GridMaterialControl.RecordsDeleted, GridMaterialControl.RecordUpdated
        Me.txtTotalControl.Value = TotalColumna(Me.GridMaterialControl, "ImpRealMatA")
    End Sub

    Private Sub TotalesMODControl(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMODControl.RecordAdded, GridMODControl.RecordsDeleted, GridMODControl.RecordUpdated
        Me.txtTotalControl.Value = TotalColumna(Me.GridMODControl, "ImpRealModA")
    End Sub

    Private Sub TotalesCentrosControl(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCentroControl.RecordAdded, GridCentroControl.RecordsDeleted, GridCentroControl.RecordUpdated
        Me.txtTotalControl.Value = TotalColumna(Me.GridCentroControl, "ImpRealCentroA")
    End Sub

    Private Sub TotalesGastosControl(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridGastosControl.RecordAdded, GridGastosControl.RecordsDeleted, GridGastosControl.RecordUpdated
        Me.txtTotalControl.Value = TotalColumna(Me.GridGastosControl, "ImpRealGastoA")
    End Sub

    Private Sub TotalesVariosControl(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridVariosControl.RecordAdded, GridVariosControl.RecordsDeleted, GridVariosControl.RecordUpdated
        Me.txtTotalControl.Value = TotalColumna(Me.GridVariosControl, "ImpRealVariosA")
    End Sub

    ' The milestones' total: their due amounts.
    Private Sub TotalesHitos(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridVencimientos.RecordAdded, GridVencimientos.RecordsDeleted, GridVencimientos.RecordUpdated
        Me.txtTotalVtoA.Value = TotalColumna(Me.GridVencimientos, "ImpVencimientoA")
    End Sub

#End Region

#Region " Control grids' defaults "
    ' A new line of a control grid belongs to the project shown; its work is the default
    ' ChangeDefaultViewGrid sets before calling these.

    Private Sub GridMaterialControl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaterialControl.GotFocus
        Me.GridMaterialControl.Columns("IDObra").DefaultValue = Me.CurrentRow("IDObra")
    End Sub

    Private Sub GridMODControl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMODControl.GotFocus
        Me.GridMODControl.Columns("IDObra").DefaultValue = Me.CurrentRow("IDObra")
    End Sub

    Private Sub GridCentroControl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCentroControl.GotFocus
        Me.GridCentroControl.Columns("IDObra").DefaultValue = Me.CurrentRow("IDObra")
    End Sub

    Private Sub GridGastosControl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridGastosControl.GotFocus
        Me.GridGastosControl.Columns("IDObra").DefaultValue = Me.CurrentRow("IDObra")
    End Sub

    Private Sub GridVariosControl_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridVariosControl.GotFocus
        Me.GridVariosControl.Columns("IDObra").DefaultValue = Me.CurrentRow("IDObra")
    End Sub

#End Region

End Class
