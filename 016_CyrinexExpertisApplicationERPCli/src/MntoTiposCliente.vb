' At load, fills the IDMotivoNoAsegurado grid column's dropdown with MotivoNoAsegurado records and
' makes that column a combo; during editing, IDTipoCliente cells are locked on existing rows.
Option Compare Text
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE

Partial Public Class MntoTiposCliente

    Private Sub MntoTiposCliente_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Skips data loading while the form is open in the designer.
        If Not Me.DesignMode Then
            LoadCombos()
        End If
    End Sub

    Private Sub LoadCombos()
        ' Usados para los menus de columnas
        Dim dt As DataTable

        dt = New MotivoNoAsegurado().Filter()

        ' Passing Nothing as the data member binds the whole table.
        CType(Me.Grid.Columns("IDMotivoNoAsegurado").DropDown, Janus.Windows.GridEX.GridEXDropDown).SetDataBinding(dt, Nothing)
        Me.Grid.Columns("IDMotivoNoAsegurado").EditType = Janus.Windows.GridEX.EditType.Combo
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            ' Any row index other than -1 cancels the edit.
            Case "IDTipoCliente"
                'este campo solo es editable si la línea es nueva
                e.Cancel = (Me.Grid.Row <> -1)
        End Select
    End Sub
End Class
