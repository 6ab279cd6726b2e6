Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine

Partial Public Class EstadoOferta

  Public Sub New()
    MyBase.New()

    'El Diseñador de Windows Forms requiere esta llamada.
    InitializeComponent()

    'Agregar cualquier inicialización después de la llamada a InitializeComponent()

  End Sub

  ''' <summary>
  ''' A null Sistema flag counts as false. System statuses lock every column, not only the code.
  ''' </summary>
  Private Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
    ' Si el estado pertenece al sistema
    If Nz(Me.Grid.Value("Sistema"), False) Then
      e.Cancel = True
    Else
      ' Si está clave, no se permiten modificar los campos de la PK
      Select Case e.Column.Key
        Case "IDEstado"
          If Length(Me.Grid.Value("IDEstado")) > 0 Then
            ' A filled code stays editable only on grid row -1.
            e.Cancel = Not (Grid.Row = -1)
          End If
      End Select
    End If
  End Sub

  ''' <summary>
  ''' Rows flagged Sistema are kept and the user gets a warning instead.
  ''' </summary>
  Private Sub Grid_Deleting(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowActionCancelEventArgs) Handles Grid.DeletingRecord
    If CBool(Nz(e.Row.Cells("Sistema").Value, False)) Then
      ExpertisApp.GenerateMessage("No se permite la eliminación de un registro del sistema.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
      e.Cancel = True
    End If
  End Sub

End Class
