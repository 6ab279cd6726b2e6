Option Compare Text
Public Class BdgMntoTipoAbono
  Inherits Cyrinex.Expertis.Engine.UI.GridMnto

  <System.Diagnostics.DebuggerNonUserCode()> _
  Public Sub New()
    MyBase.New()

    'Llamada necesaria para el Diseñador de Windows Forms.
    InitializeComponent()

    'Agregue cualquier inicialización después de la llamada a InitializeComponent().

  End Sub

#Region "Eventos de Janus"
  Protected Overridable Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell

    Dim strColumn As String = CType(e.Column, Janus.Windows.GridEX.GridEXColumn).Key
    Select Case strColumn

      Case "IDTipoAbono"
        ' The key can be typed only on the new-row line (row -1); on saved rows the edit is
        ' cancelled, so their key stays fixed.
        If CType(Me.Grid, Janus.Windows.GridEX.GridEX).Row <> -1 Then e.Cancel = True
    End Select
  End Sub
#End Region
End Class
