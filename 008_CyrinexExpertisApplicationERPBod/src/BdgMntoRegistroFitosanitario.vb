Option Compare Text
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.UI
Imports Janus.Windows.GridEX

''' <summary>
''' Grid maintenance of BdgRegistroFitosanitario, keyed by IDRegistroFitosanitario.
''' </summary>
Public Class BdgMntoRegistroFitosanitario
  Inherits GridMnto

  Public Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

    'Add any initialization after the InitializeComponent() call

  End Sub

#Region "Eventos de Janus"

  ''' <summary>
  ''' The key can be typed only on the new-row line, which GridEX reports as row -1; saved rows
  ''' keep their key.
  ''' </summary>
  Protected Overridable Sub Grid_EditingCell(ByVal sender As Object, ByVal e As EditingCellEventArgs) Handles Grid.EditingCell
    Dim strColumn As String = CType(e.Column, GridEXColumn).Key
    Select Case strColumn

      Case "IDRegistroFitosanitario"
        If Grid.Row <> -1 Then e.Cancel = True
    End Select
  End Sub

  Protected Overridable Sub Grid_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.ColumnButtonClick
    Select Case Grid.Columns(CType(e.Column, Janus.Windows.GridEX.GridEXColumn).Index).Index
      Case Grid.Columns("Observaciones").Index
        ' Appending String.Empty passes a null note to the dialog as empty text.
        CargarTextoObservaciones(CStr(Grid.GetValue(e.Column.Index) & String.Empty))
    End Select
  End Sub
  Protected Overridable Sub CargarTextoObservaciones(ByVal strTexto As String)
    Dim formularioObservaciones As New FormularioTexto

    formularioObservaciones.Texto = strTexto
    formularioObservaciones.ShowDialog()
    ' Only changed text is written back, so just viewing leaves the row unmodified; this
    ' comparison is ordinal, so a change of letter case counts as a change.
    If Not String.Equals(Grid.GetValue("Observaciones") & String.Empty, formularioObservaciones.Texto, System.StringComparison.Ordinal) Then
      Grid.SetValue("Observaciones", formularioObservaciones.Texto)
    End If
    formularioObservaciones.Dispose()
  End Sub
#End Region
End Class
