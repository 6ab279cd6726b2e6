' Defaults four amortization columns to checked and cancels edits to IDEstado unless the grid's
' current row is -1.
Option Compare Text

Public Class MntoEstados
    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

    Private Sub MntoEstados_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Grid.Columns("SujetoAmortizacionContable").DefaultValue = True
        Me.Grid.Columns("SujetoAmortizacionTecnica").DefaultValue = True
        Me.Grid.Columns("SujetoAmortizacionFiscal").DefaultValue = True
        Me.Grid.Columns("Amortizable").DefaultValue = True
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        ' Under Option Compare Text, this key comparison ignores case, so a column key such as
        ' "idestado" also matches.
        If e.Column.Key = "IDEstado" AndAlso Not Me.Grid.Row = -1 Then e.Cancel = True
    End Sub
End Class
