' Loads units of measure into the grid's two unit dropdown columns and limits when those columns
' can be edited.
Option Compare Text
Imports Cyrinex.Expertis.Business.Negocio


Partial Public Class MntoConversionGenerica

    Private Sub MntoConversionGenerica_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'cargamos el grid
        Dim ds As DataTable = New UdMedida().Filter(New Cyrinex.Expertis.Engine.Filter, , "IdUdMedida, DescUdMedida")
        ' Both dropdowns share one table, so A and B list the same units.
        CType(Me.Grid.Columns("IDUdMedidaA").DropDown, Janus.Windows.GridEX.GridEX).SetDataBinding(ds, String.Empty)
        CType(Me.Grid.Columns("IDUdMedidaB").DropDown, Janus.Windows.GridEX.GridEX).SetDataBinding(ds, String.Empty)
    End Sub

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "IDUdMedidaA", "IDUdMedidaB"
                ' Cancelled unless the grid's Row is -1, so the units can't be edited on other
                ' rows.
                e.Cancel = Not (CType(Me.Grid, Janus.Windows.GridEX.GridEX).Row = -1)
        End Select
    End Sub

End Class
