Option Compare Text

' The supplier incident's corrective actions: a new action is numbered from the actions' default
' counter; a saved action keeps its number and counter; its text is written in the text editor.
Partial Public Class MntoIncidenciaProveedor

    ''' <summary>New actions take the default counter of the incidents' actions, as the business object's new rows do.</summary>
    Private Sub GridAccion_FormattingColumns() Handles GridAccion.FormattingColumns
        Dim contador As Cyrinex.Expertis.Business.General.Contador.DefaultCounter = ExpertisApp.ExecuteTask(Of String, Cyrinex.Expertis.Business.General.Contador.DefaultCounter)(AddressOf Cyrinex.Expertis.Business.General.Contador.GetDefaultCounterValue, GetType(Cyrinex.Expertis.Business.Calidad.IncidenciaProveedorAccion).Name)
        If contador IsNot Nothing AndAlso Length(contador.CounterID) > 0 Then GridAccion.Columns("IDContador").DefaultValue = contador.CounterID
    End Sub

    ''' <summary>
    ''' The number of a saved action and its counter don't change (a new one may be typed or taken
    ''' from the counter); the text is edited in the text editor.
    ''' </summary>
    Private Sub GridAccion_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridAccion.EditingCell
        Select Case e.Column.Key
            Case "IDAccionCorrectora", "IDContador"
                e.Cancel = (Length(e.Value) > 0 AndAlso GridAccion.Row <> -1)
            Case "Texto"
                e.Cancel = True
        End Select
    End Sub

    ''' <summary>A click on an action's text opens it in the text editor; the text accepted is the action's.</summary>
    Private Sub GridAccion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridAccion.Click
        Dim area As Janus.Windows.GridEX.GridArea = GridAccion.HitTest()
        If area <> Janus.Windows.GridEX.GridArea.Cell AndAlso area <> Janus.Windows.GridEX.GridArea.Row AndAlso area <> Janus.Windows.GridEX.GridArea.NewRecordRow Then Exit Sub
        Dim col As Janus.Windows.GridEX.GridEXColumn = GridAccion.ColumnFromPoint()
        If col IsNot Nothing AndAlso col.Key = "Texto" Then TextoDeAccion()
    End Sub

    Private Sub TextoDeAccion()
        Dim frm As New CommonClasses.FormularioTexto
        frm.Text = "Texto Acción Correctora"
        frm.SoloLectura = False
        frm.Texto = GridAccion.GetValue("Texto") & String.Empty
        If frm.ShowDialog() = DialogResult.OK Then
            If Not String.Equals(GridAccion.GetValue("Texto") & String.Empty, frm.Texto, System.StringComparison.Ordinal) Then GridAccion.SetValue("Texto", frm.Texto)
        End If
        frm.Dispose()
    End Sub

End Class
