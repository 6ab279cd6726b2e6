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

    Private Sub TotalesCentrosPrevisto(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCentrosPrev.RecordAdded, GridCentrosPrev.RecordsDeleted, GridCentrosPrev.RecordUpdated
        With Me.GridCentrosPrev
            Me.txtTotalPrev.Value = Global.Cyrinex.Expertis.Engine.Global.xRound(.GetTotal(.Columns("ImpPrevCentroA"), Janus.Windows.GridEX.AggregateFunction.Sum), mintRedondeoA)
            Me.txtTotalPrevVenta.Value = Global.Cyrinex.Expertis.Engine.Global.xRound(.GetTotal(.Columns("ImpPrevCentroVentaA"), Janus.Windows.GridEX.AggregateFunction.Sum), mintRedondeoA)
            Me.txtTotalReal.Value = Global.Cyrinex.Expertis.Engine.Global.xRound(.GetTotal(.Columns("ImpRealCentroA"), Janus.Windows.GridEX.AggregateFunction.Sum), mintRedondeoA)
            Me.txtTotalFacturado.Value = Global.Cyrinex.Expertis.Engine.Global.xRound(.GetTotal(.Columns("ImpFactCentroA"), Janus.Windows.GridEX.AggregateFunction.Sum), mintRedondeoA)
        End With
    End Sub

    Private Sub TotalesGastosPrevisto(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridGastosPrev.RecordAdded, GridGastosPrev.RecordsDeleted, GridGastosPrev.RecordUpdated
        With Me.GridGastosPrev
            Me.txtTotalPrev.Value = Global.Cyrinex.Expertis.Engine.Global.xRound(.GetTotal(.Columns("ImpPrevGastoA"), Janus.Windows.GridEX.AggregateFunction.Sum), mintRedondeoA)
            Me.txtTotalPrevVenta.Value = Global.Cyrinex.Expertis.Engine.Global.xRound(.GetTotal(.Columns("ImpPrevGastoVentaA"), Janus.Windows.GridEX.AggregateFunction.Sum), mintRedondeoA)
            Me.txtTotalReal.Value = Global.Cyrinex.Expertis.Engine.Global.xRound(.GetTotal(.Columns("ImpRealGastoA"), Janus.Windows.GridEX.AggregateFunction.Sum), mintRedondeoA)
            Me.txtTotalFacturado.Value = Global.Cyrinex.Expertis.Engine.Global.xRound(.GetTotal(.Columns("ImpFactGastoA"), Janus.Windows.GridEX.AggregateFunction.Sum), mintRedondeoA)
        End With
    End Sub

    Private Sub TotalesVariosPrevisto(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridVariosPrev.RecordAdded, GridVariosPrev.RecordsDeleted, GridVariosPrev.RecordUpdated
        With Me.GridVariosPrev
            Me.txtTotalPrev.Value = Global.Cyrinex.Expertis.Engine.Global.xRound(.GetTotal(.Columns("ImpPrevVariosA"), Janus.Windows.GridEX.AggregateFunction.Sum), mintRedondeoA)
            Me.txtTotalPrevVenta.Value = Global.Cyrinex.Expertis.Engine.Global.xRound(.GetTotal(.Columns("ImpPrevVariosVentaA"), Janus.Windows.GridEX.AggregateFunction.Sum), mintRedondeoA)
            Me.txtTotalReal.Value = Global.Cyrinex.Expertis.Engine.Global.xRound(.GetTotal(.Columns("ImpRealVariosA"), Janus.Windows.GridEX.AggregateFunction.Sum), mintRedondeoA)
            Me.txtTotalFacturado.Value = Global.Cyrinex.Expertis.Engine.Global.xRound(.GetTotal(.Columns("ImpFactVariosA"), Janus.Windows.GridEX.AggregateFunction.Sum), mintRedondeoA)
        End With
    End Sub

    ' A control grid's total: the real amounts of the lines booked against the project.

    Private Sub TotalesMaterialControl(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaterialControl.RecordAdded, GridMaterialControl.RecordsDeleted, GridMaterialControl.RecordUpdated
        With Me.GridMaterialControl
            Me.txtTotalControl.Value = Global.Cyrinex.Expertis.Engine.Global.xRound(.GetTotal(.Columns("ImpRealMatA"), Janus.Windows.GridEX.AggregateFunction.Sum), mintRedondeoA)
        End With
    End Sub

    Private Sub TotalesMODControl(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMODControl.RecordAdded, GridMODControl.RecordsDeleted, GridMODControl.RecordUpdated
        With Me.GridMODControl
            Me.txtTotalControl.Value = Global.Cyrinex.Expertis.Engine.Global.xRound(.GetTotal(.Columns("ImpRealModA"), Janus.Windows.GridEX.AggregateFunction.Sum), mintRedondeoA)
        End With
    End Sub

    Private Sub TotalesCentrosControl(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCentroControl.RecordAdded, GridCentroControl.RecordsDeleted, GridCentroControl.RecordUpdated
        With Me.GridCentroControl
            Me.txtTotalControl.Value = Global.Cyrinex.Expertis.Engine.Global.xRound(.GetTotal(.Columns("ImpRealCentroA"), Janus.Windows.GridEX.AggregateFunction.Sum), mintRedondeoA)
        End With
    End Sub

    Private Sub TotalesGastosControl(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridGastosControl.RecordAdded, GridGastosControl.RecordsDeleted, GridGastosControl.RecordUpdated
        With Me.GridGastosControl
            Me.txtTotalControl.Value = Global.Cyrinex.Expertis.Engine.Global.xRound(.GetTotal(.Columns("ImpRealGastoA"), Janus.Windows.GridEX.AggregateFunction.Sum), mintRedondeoA)
        End With
    End Sub

    Private Sub TotalesVariosControl(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridVariosControl.RecordAdded, GridVariosControl.RecordsDeleted, GridVariosControl.RecordUpdated
        With Me.GridVariosControl
            Me.txtTotalControl.Value = Global.Cyrinex.Expertis.Engine.Global.xRound(.GetTotal(.Columns("ImpRealVariosA"), Janus.Windows.GridEX.AggregateFunction.Sum), mintRedondeoA)
        End With
    End Sub

    ' The milestones' total: their due amounts.
    Private Sub TotalesHitos(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridVencimientos.RecordAdded, GridVencimientos.RecordsDeleted, GridVencimientos.RecordUpdated
        With Me.GridVencimientos
            Me.txtTotalVtoA.Value = Global.Cyrinex.Expertis.Engine.Global.xRound(.GetTotal(.Columns("ImpVencimientoA"), Janus.Windows.GridEX.AggregateFunction.Sum), mintRedondeoA)
        End With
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
