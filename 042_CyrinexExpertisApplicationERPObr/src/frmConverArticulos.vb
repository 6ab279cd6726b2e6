''' <summary>
''' The materials, labour categories and work centres of a budget that the database lacks
''' (MntoObraPresup, before a project is generated from it or the budget added to one): their lines
''' are listed, one grid a kind; the rows left selected are created (dtMaterialesSeleccionados,
''' dtModSeleccionados, dtCentrosSeleccionados), the others take the parameters' default codes.
''' </summary>
Public Class frmConverArticulos
    Inherits System.Windows.Forms.Form

    Friend grdMateriales As New DataGridView
    Friend grdMod As New DataGridView
    Friend grdCentros As New DataGridView
    Friend WithEvents cmdAceptar As New System.Windows.Forms.Button
    Friend WithEvents cmdCancelar As New System.Windows.Forms.Button

    Public Sub New()
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ClientSize = New Size(640, 480)
        Dim y As Integer = 8
        For Each par As Object() In New Object()() {New Object() {"Materiales", grdMateriales}, New Object() {"Mano de obra", grdMod}, New Object() {"Centros", grdCentros}}
            Dim lbl As New System.Windows.Forms.Label
            lbl.Text = CStr(par(0)) : lbl.SetBounds(8, y, 300, 18)
            Dim g As DataGridView = DirectCast(par(1), DataGridView)
            g.SetBounds(8, y + 20, 624, 110)
            g.ReadOnly = True
            g.AllowUserToAddRows = False
            g.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            g.MultiSelect = True
            Me.Controls.Add(lbl) : Me.Controls.Add(g)
            y += 140
        Next
        grdMateriales.Name = "grdMateriales" : grdMod.Name = "grdMod" : grdCentros.Name = "grdCentros"
        cmdAceptar.SetBounds(456, 444, 84, 26) : cmdAceptar.Text = "Aceptar" : cmdAceptar.DialogResult = DialogResult.OK
        cmdCancelar.SetBounds(548, 444, 84, 26) : cmdCancelar.Text = "Cancelar" : cmdCancelar.DialogResult = DialogResult.Cancel
        Me.AcceptButton = cmdAceptar
        Me.CancelButton = cmdCancelar
        Me.Controls.Add(cmdAceptar) : Me.Controls.Add(cmdCancelar)
    End Sub

    ''' <summary>
    ''' Shows the lines of the missing concepts of budget StConver.IDPresup (all selected) and, on
    ''' OK, hands the selected ones over in StConver; the dialog's result.
    ''' </summary>
    Public Function LoadConverArticulos(ByVal StConver As Cyrinex.Expertis.Business.Obra.ObraPresupCabecera.datosConceptosNoExistentes) As DialogResult
        Me.Text = "Presupuesto " & StConver.NumPresup & " / " & StConver.RevPresup & " " & StConver.DescPresup
        StConver.dtMateriales = Lineas("vFrmObraPresupMateriales", "IDLineaMaterial", StConver.MaterialesNoExistentes)
        StConver.dtMod = Lineas("vFrmObraPresupMOD", "IDLineaMOD", StConver.ModNoExistentes)
        StConver.dtCentros = Lineas("vFrmObraPresupCentro", "IDLineaCentro", StConver.CentrosNoExistentes)
        grdMateriales.DataSource = StConver.dtMateriales
        grdMod.DataSource = StConver.dtMod
        grdCentros.DataSource = StConver.dtCentros
        AddHandler Me.Shown, AddressOf SeleccionarTodo
        Dim res As DialogResult = Me.ShowDialog()
        If res = DialogResult.OK Then
            StConver.dtMaterialesSeleccionados = Seleccionadas(grdMateriales, StConver.dtMateriales)
            StConver.dtModSeleccionados = Seleccionadas(grdMod, StConver.dtMod)
            StConver.dtCentrosSeleccionados = Seleccionadas(grdCentros, StConver.dtCentros)
        End If
        Return res
    End Function

    Private Sub SeleccionarTodo(ByVal sender As Object, ByVal e As EventArgs)
        grdMateriales.SelectAll()
        grdMod.SelectAll()
        grdCentros.SelectAll()
    End Sub

    Private Function Lineas(ByVal vista As String, ByVal campo As String, ByVal ids As String()) As DataTable
        If ids Is Nothing OrElse ids.Length = 0 Then Return New DataEngine().Filter(vista, New NoRowsFilterItem, Nothing, Nothing, False, False)
        Dim valores(ids.Length - 1) As Object
        For i As Integer = 0 To ids.Length - 1
            valores(i) = CInt(ids(i))
        Next
        Return New DataEngine().Filter(vista, New InListFilterItem(campo, valores, FilterType.Numeric), Nothing, Nothing, False, False)
    End Function

    Private Function Seleccionadas(ByVal g As DataGridView, ByVal dt As DataTable) As DataTable
        Dim sel As DataTable = dt.Clone
        For Each r As DataGridViewRow In g.SelectedRows
            sel.ImportRow(DirectCast(r.DataBoundItem, DataRowView).Row)
        Next
        Return sel
    End Function

End Class
