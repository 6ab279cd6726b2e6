' Grid maintenance for zone records. The IDZonaFinca key can be edited only on rows not yet saved,
' and a new row without a key is not added.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.Bodega
Imports Cyrinex.Lornezo.Engine
Imports Cyrinex.Lornezo.Engine.UI

Namespace Global.Cyrinex.Lornezo.Application.ERP.Bodega
Public Class BdgZonasFinca
  Inherits Cyrinex.Expertis.Engine.UI.GridMnto

#Region " Código generado por el Diseñador de Windows Forms "

  <System.Diagnostics.DebuggerNonUserCode()> _
  Public Sub New()
    MyBase.New()

    'El Diseñador de Windows Forms requiere esta llamada.
    InitializeComponent()
  End Sub

#End Region

#Region " Sobrecargas "

  Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
    With Grid
      'No permitimos el cambio de la clave
      If Not .GetRow.DataRow Is Nothing AndAlso CType(.GetRow.DataRow, DataRowView).Row.RowState <> DataRowState.Added Then
        e.Cancel = e.Column.Key = "IDZonaFinca"
      End If
    End With
  End Sub

  Private Sub Grid_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Grid.AddingRecord
    ' An empty IDZonaFinca cancels the add.
    e.Cancel = Length(Grid.GetValue("IDZonaFinca")) = 0
  End Sub

#End Region

End Class
End Namespace
