Partial Public Class MntoObras

    ''' <summary>
    ''' Selects the node of the work IDTrabajo among the descendants of oNodoPadre; True when found.
    ''' </summary>
    Protected Overridable Function GetNode(ByVal oNodoPadre As TreeNode, ByVal IDTrabajo As Integer) As Boolean
        For Each oNode As TreeNode In oNodoPadre.Nodes
            If TypeOf oNode.Tag Is TagTrabajo AndAlso DirectCast(oNode.Tag, TagTrabajo).IDTrabajo = IDTrabajo Then
                oNode.TreeView.SelectedNode = oNode
                Return True
            ElseIf oNode.Nodes.Count > 0 AndAlso GetNode(oNode, IDTrabajo) Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Selects in the works tree the node of the work IDTrabajo (the grid's row chosen, a work just
    ''' added); the tree's selection then shows that work.
    ''' </summary>
    Protected Overridable Sub SeleccionarNodoTrabajo(ByVal IDTrabajo As Integer)
        For Each oNode As TreeNode In Me.TvwTrabajos.Nodes
            If TypeOf oNode.Tag Is TagTrabajo AndAlso DirectCast(oNode.Tag, TagTrabajo).IDTrabajo = IDTrabajo Then
                Me.TvwTrabajos.SelectedNode = oNode
                Exit For
            ElseIf oNode.Nodes.Count > 0 AndAlso GetNode(oNode, IDTrabajo) Then
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' Two values of a row compared as the works' parent links are: a null (Nothing or DBNull) is
    ''' equal only to another null.
    ''' </summary>
    Private Shared Function CompareValue(ByVal valor1 As Object, ByVal valor2 As Object) As Boolean
        Dim blnNulo1 As Boolean = valor1 Is Nothing OrElse IsDBNull(valor1)
        Dim blnNulo2 As Boolean = valor2 Is Nothing OrElse IsDBNull(valor2)
        If blnNulo1 OrElse blnNulo2 Then Return blnNulo1 AndAlso blnNulo2
        Return valor1.Equals(valor2) OrElse valor1.ToString() = valor2.ToString()
    End Function


#Region " Totales "
    ' Each grid's totals, as TotalesModPrevisto and TotalesCentrosPrevisto do for theirs: recalculated
    ' after every add, change or delete, rounded to mintRedondeoA decimals.

    Protected Overridable Sub TotalesMaterialPrevisto(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaterialPrev.RecordUpdated, GridMaterialPrev.RecordAdded, GridMaterialPrev.RecordsDeleted
        With Me.GridMaterialPrev
            Me.txtTotalPrev.Value = xRound(CType(.GetTotal(.Columns("ImpPrevMatA"), Janus.Windows.GridEX.AggregateFunction.Sum), Double), mintRedondeoA)
            Me.txtTotalPrevVenta.Value = xRound(CType(.GetTotal(.Columns("ImpPrevMatVentaA"), Janus.Windows.GridEX.AggregateFunction.Sum), Double), mintRedondeoA)
            Me.txtTotalReal.Value = xRound(CType(.GetTotal(.Columns("ImpRealMatA"), Janus.Windows.GridEX.AggregateFunction.Sum), Double), mintRedondeoA)
            Me.txtTotalFacturado.Value = xRound(CType(.GetTotal(.Columns("ImpFactMatA"), Janus.Windows.GridEX.AggregateFunction.Sum), Double), mintRedondeoA)
        End With
    End Sub

    Protected Overridable Sub TotalesGastosPrevisto(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridGastosPrev.RecordUpdated, GridGastosPrev.RecordAdded, GridGastosPrev.RecordsDeleted
        With Me.GridGastosPrev
            Me.txtTotalPrev.Value = xRound(CType(.GetTotal(.Columns("ImpPrevGastoA"), Janus.Windows.GridEX.AggregateFunction.Sum), Double), mintRedondeoA)
            Me.txtTotalPrevVenta.Value = xRound(CType(.GetTotal(.Columns("ImpPrevGastoVentaA"), Janus.Windows.GridEX.AggregateFunction.Sum), Double), mintRedondeoA)
            Me.txtTotalReal.Value = xRound(CType(.GetTotal(.Columns("ImpRealGastoA"), Janus.Windows.GridEX.AggregateFunction.Sum), Double), mintRedondeoA)
            Me.txtTotalFacturado.Value = xRound(CType(.GetTotal(.Columns("ImpFactGastoA"), Janus.Windows.GridEX.AggregateFunction.Sum), Double), mintRedondeoA)
        End With
    End Sub

    Protected Overridable Sub TotalesVariosPrevisto(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridVariosPrev.RecordUpdated, GridVariosPrev.RecordAdded, GridVariosPrev.RecordsDeleted
        With Me.GridVariosPrev
            Me.txtTotalPrev.Value = xRound(CType(.GetTotal(.Columns("ImpPrevVariosA"), Janus.Windows.GridEX.AggregateFunction.Sum), Double), mintRedondeoA)
            Me.txtTotalPrevVenta.Value = xRound(CType(.GetTotal(.Columns("ImpPrevVariosVentaA"), Janus.Windows.GridEX.AggregateFunction.Sum), Double), mintRedondeoA)
            Me.txtTotalReal.Value = xRound(CType(.GetTotal(.Columns("ImpRealVariosA"), Janus.Windows.GridEX.AggregateFunction.Sum), Double), mintRedondeoA)
            Me.txtTotalFacturado.Value = xRound(CType(.GetTotal(.Columns("ImpFactVariosA"), Janus.Windows.GridEX.AggregateFunction.Sum), Double), mintRedondeoA)
        End With
    End Sub

    ' A control grid's total: the real amounts of the lines booked against the project.

    Protected Overridable Sub TotalesMaterialControl(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMaterialControl.RecordUpdated, GridMaterialControl.RecordAdded, GridMaterialControl.RecordsDeleted
        With Me.GridMaterialControl
            Me.txtTotalControl.Value = xRound(CType(.GetTotal(.Columns("ImpRealMatA"), Janus.Windows.GridEX.AggregateFunction.Sum), Double), mintRedondeoA)
        End With
    End Sub

    Protected Overridable Sub TotalesMODControl(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMODControl.RecordUpdated, GridMODControl.RecordAdded, GridMODControl.RecordsDeleted
        With Me.GridMODControl
            Me.txtTotalControl.Value = xRound(CType(.GetTotal(.Columns("ImpRealModA"), Janus.Windows.GridEX.AggregateFunction.Sum), Double), mintRedondeoA)
        End With
    End Sub

    Protected Overridable Sub TotalesCentrosControl(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridCentroControl.RecordUpdated, GridCentroControl.RecordAdded, GridCentroControl.RecordsDeleted
        With Me.GridCentroControl
            Me.txtTotalControl.Value = xRound(CType(.GetTotal(.Columns("ImpRealCentroA"), Janus.Windows.GridEX.AggregateFunction.Sum), Double), mintRedondeoA)
        End With
    End Sub

    Protected Overridable Sub TotalesGastosControl(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridGastosControl.RecordUpdated, GridGastosControl.RecordAdded, GridGastosControl.RecordsDeleted
        With Me.GridGastosControl
            Me.txtTotalControl.Value = xRound(CType(.GetTotal(.Columns("ImpRealGastoA"), Janus.Windows.GridEX.AggregateFunction.Sum), Double), mintRedondeoA)
        End With
    End Sub

    Protected Overridable Sub TotalesVariosControl(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridVariosControl.RecordUpdated, GridVariosControl.RecordAdded, GridVariosControl.RecordsDeleted
        With Me.GridVariosControl
            Me.txtTotalControl.Value = xRound(CType(.GetTotal(.Columns("ImpRealVariosA"), Janus.Windows.GridEX.AggregateFunction.Sum), Double), mintRedondeoA)
        End With
    End Sub

    ' The measurements' total (the sum of their Total) and the milestones' (their due amounts).

    Protected Overridable Sub TotalesMediciones(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridMediciones.RecordUpdated, GridMediciones.RecordAdded, GridMediciones.RecordsDeleted
        With Me.GridMediciones
            Me.txtTotalMedicion.Value = xRound(CType(.GetTotal(.Columns("Total"), Janus.Windows.GridEX.AggregateFunction.Sum), Double), mintRedondeoA)
        End With
    End Sub

    Protected Overridable Sub TotalesHitos(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridVencimientos.RecordUpdated, GridVencimientos.RecordAdded, GridVencimientos.RecordsDeleted
        With Me.GridVencimientos
            Me.txtTotalVtoA.Value = xRound(CType(.GetTotal(.Columns("ImpVencimientoA"), Janus.Windows.GridEX.AggregateFunction.Sum), Double), mintRedondeoA)
        End With
    End Sub

#End Region

End Class
