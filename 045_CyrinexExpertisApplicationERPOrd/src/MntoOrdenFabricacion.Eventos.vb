Partial Public Class MntoOrdenFabricacion

    ''' <summary>
    ''' A change of the order's state locks or frees its header and grids as the state calls for,
    ''' and the real cost query follows it (only a finished order has one).
    ''' </summary>
    Protected Overridable Sub cboEstado_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboEstado.ValueChanged
        ' Before a record is shown (the form's Load lists the states and sets the first one) there
        ' is nothing to lock yet.
        If Me.DesignMode OrElse Me.CurrentRow Is Nothing Then Exit Sub
        EstadoControles()
        ActiveExecuteActions()
    End Sub

    ''' <summary>
    ''' The centre chosen from the operations' centres search (the Centros column's button) becomes
    ''' the current operation's centre, with its Critico flag as the operation's Critica, as when it
    ''' is chosen in the IDCentro column. An empty selection changes nothing.
    ''' </summary>
    Protected Overridable Sub mCentros_SelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.AdvSearchSelectionChangedEventArgs) Handles mCentros.SelectionChanged
        If e.Selected Is Nothing OrElse e.Selected.Rows.Count = 0 Then Exit Sub
        Me.grxOperaciones.SetValue("IDCentro", e.Selected.Rows(0)("IDCentro"))
        If e.Selected.Columns.Contains("Critico") Then
            Me.grxOperaciones.SetValue("Critica", e.Selected.Rows(0)("Critico"))
        End If
    End Sub

End Class
