Partial Class ListBox
  Inherits System.Windows.Forms.ListBox

  'Requerido por el Diseñador de Windows Forms.
  Private components As System.ComponentModel.IContainer

  Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
    If disposing Then
      If Not (Me.components Is Nothing) Then
        Me.components.Dispose()
      End If
    End If
    MyBase.Dispose(disposing)
  End Sub

  'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento.
  'Puede modificarse utilizando el Diseñador de Windows Forms. 
  'No lo modifique con el editor de código.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    components = New System.ComponentModel.Container
  End Sub

End Class
