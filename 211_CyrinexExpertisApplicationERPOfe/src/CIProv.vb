''' <summary>
''' The suppliers the offers query adds to the offers checked ("Añadir Proveedores"): the unblocked
''' suppliers listed with a check box each; AbrirProveedores shows the list as a dialog and, when the
''' user accepts, returns the suppliers checked (IDProveedor, DescProveedor); DialogResult tells
''' whether the user accepted.
''' </summary>
Public Class CIProv

    Public Function AbrirProveedores() As DataTable
        Dim f As New Filter
        f.Add(New BooleanFilterItem("Bloqueado", False))
        Dim dtProv As DataTable = New Cyrinex.Expertis.Business.Negocio.Proveedor().Filter(f, "IDProveedor")
        Me.grdProveedores.DataSource = dtProv
        If Me.ShowDialog() <> DialogResult.OK Then Return Nothing

        Dim dtSel As DataTable = dtProv.Clone
        For Each row As Janus.Windows.GridEX.GridEXRow In Me.grdProveedores.GetCheckedRows()
            dtSel.ImportRow(CType(row.DataRow, DataRowView).Row)
        Next
        Return dtSel
    End Function

    Private Sub cmdAceptar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cmdCancelar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancelar.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
