' Stops edits to the IDOrigen cell on existing grid rows, so an origin's key can be typed only
' while a new record is being entered.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.Bodega
Imports Cyrinex.Lornezo.Engine.UI
Imports Cyrinex.Lornezo.Business.Bodega
Imports Cyrinex.Lornezo.Engine
Imports Cyrinex.Lornezo.Business
Imports Cyrinex.Lornezo.Application.ERP.Global.Base
Imports Cyrinex.Lornezo.Engine.BE

Namespace Global.Cyrinex.Lornezo.Application.ERP.Bodega
Public Class BdgOrigenBarrica

    Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        ' Under Option Compare Text this key comparison ignores case.
        If e.Column.Key = "IDOrigen" Then
            'El campo IDOrigen sólo es editable cuando es un registro nuevo 
            e.Cancel = Not (CType(Me.Grid, Janus.Windows.GridEX.GridEX).GetRow.RowType = Janus.Windows.GridEX.RowType.NewRecord)
        End If
    End Sub

End Class
End Namespace
