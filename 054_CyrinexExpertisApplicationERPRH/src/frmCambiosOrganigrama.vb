' Dialog for changing a dependency in an organisation chart. The caller fills the public m-fields,
' and the user picks a new dependency and one of three options for assigning a new responsible. On
' load the full height is stored and the same-operator option is selected. Each option handler
' shows or hides the grid and resizes the form from that stored height. Choosing a responsible
' writes it into the grid rows, and the accept button validates according to the selected option.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class frmCambiosOrganigrama
    Inherits Engine.UI.FormBase

    Public mIDEmpresa As String
    Public mIDOficio As String
    Public mIDOperario As String
    Public mIDDependeDe As String

    ''' <summary>
    ''' Form height captured at load with the grid included; the options that hide the grid subtract
    ''' Grid.Height from it, e.g. 500 minus a 200 grid gives 300.
    ''' </summary>
    Dim h As Integer

    Private Sub frmCambiosOrganigrama_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Ajuste del tamaño
        h = Me.Height
        ' Runs after h is stored, because checking the button fires its handler, which reads h.
        Me.rbtMismoOperario.Checked = True
    End Sub

    Private Sub rbtMismoOperario_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtMismoOperario.CheckedChanged
        Me.Grid.Visible = False
        Me.Height = h - Me.Grid.Height
        Me.AdvIDOperarioPersonasDependientes.Enabled = False
    End Sub

    Private Sub rbtCambioOperario_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtCambioOperario.CheckedChanged
        Me.Grid.Visible = False
        Me.Height = h - Me.Grid.Height
        ' CheckedChanged also fires when the button is unchecked, so Enabled follows the current
        ' state rather than being forced to True.
        Me.AdvIDOperarioPersonasDependientes.Enabled = Me.rbtCambioOperario.Checked
    End Sub

    Private Sub rbtGrid_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtGrid.CheckedChanged
        Me.Grid.Visible = True
        Me.AdvIDOperarioPersonasDependientes.Enabled = False
        Me.Height = h
    End Sub

    Private Sub AdvIDOperario_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvIDDependeDeNew.SelectionChanged
        If Not e.Selected Is Nothing Then
            ' Only the first selected row supplies the description.
            Me.ulDescNuevaDependencia.Text = e.Selected.Rows(0).Item("DescOperario")
        End If
    End Sub

    Private Sub AdvIDDependeDeNew_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles AdvIDDependeDeNew.Validating
        If Length(Me.AdvIDDependeDeNew.Text) = 0 Then
            ' Clearing the text also clears the shown description, so it never refers to a
            ' selection that is gone.
            Me.ulDescNuevaDependencia.Text = String.Empty
        End If
    End Sub

    Private Sub AdvIDOperarioPersonasDependientes_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles AdvIDOperarioPersonasDependientes.SetPredefinedFilter
        If Length(mIDOficio) > 0 Then
            ' Empleados del mismo oficio/empresa
            e.Filter.Add(New Expertis.Engine.StringFilterItem("IDOficio", mIDOficio))
            ' Every operator except mIDOperario himself is offered.
            e.Filter.Add(New Expertis.Engine.StringFilterItem("IDOperario", Expertis.Engine.FilterOperator.NotEqual, mIDOperario))
        Else
            ' Without an IDOficio the search offers no rows at all.
            e.Filter.Add(New Expertis.Engine.NoRowsFilterItem())
        End If
    End Sub

    Private Sub AdvIDOperarioPersonasDependientes_SelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchSelectionChangedEventArgs) Handles AdvIDOperarioPersonasDependientes.SelectionChanged
        If Not e.Selected Is Nothing AndAlso Me.Grid.RowCount <> 0 Then
            Dim gView As DataView = CType(Me.Grid.DataSource, DataView)
            ' Enumerating the DataView visits only rows that pass its current RowFilter, so once
            ' ValidarDatosGrid has filtered the view, only those rows receive the new value.
            For Each item As DataRowView In gView
                item.Row.Item("IDDependeDe") = e.Selected.Rows(0).Item("IDOperario")
            Next
        End If
    End Sub

    Private Sub CmbAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbAceptar.Click
        ' OK is set up front, and each failed check resets it to None so the dialog stays open for
        ' correction.
        Me.DialogResult = DialogResult.OK
        If Length(Me.AdvIDDependeDeNew.Text) > 0 Then
            If Me.rbtCambioOperario.Checked Then
                If Length(Me.AdvIDOperarioPersonasDependientes.Text) = 0 Then '- Cuando cambia operario
                    Me.DialogResult = Windows.Forms.DialogResult.None
                    ExpertisApp.GenerateMessage("Debe indicar el nuevo responsable.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return
                End If
            ElseIf Me.rbtGrid.Checked AndAlso Not ValidarDatosGrid() Then
                ' Solo se obliga a esto la opción de cambiar el grid, las otras se permite guardar el cambio aunque no se haya seleccionado operario, ya que ese personal queda 
                ' sin repsonsable (un supervisor vacío)
                Me.DialogResult = Windows.Forms.DialogResult.None
                ExpertisApp.GenerateMessage("Faltan Operarios por indicar el nuevo responsable.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End If
        Else
            ' An empty new dependency is still accepted with DialogResult OK; the message only
            ' warns.
            ExpertisApp.GenerateMessage("Se borrará la dependencia anterior.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Function ValidarDatosGrid() As Boolean
        Dim gView As DataView = CType(Me.Grid.DataSource, DataView)
        ' The filter stays on the view after returning, so the grid then lists only the rows it
        ' matched.
        gView.RowFilter = (New IsNullFilterItem("IDDependeDe", True)).Compose(New AdoFilterComposer)
        ' Passes only when no row matches; e.g. if one of three rows matches, Count is 1 and
        ' accepting is blocked.
        Return gView.Count = 0
    End Function

End Class
