' Opens a modal text editor on one grid cell. It fills the editor with the cell's value and writes
' the text back to the cell only when it has changed.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Module General

    Public Sub FormularioTexto(ByVal grx As Janus.Windows.GridEX.GridEX, ByVal columnKey As String, Optional ByVal [ReadOnly] As Boolean = False)
        Dim f As New FormularioTexto
        f.Texto = Nz(grx.GetValue(columnKey), Nothing)
        f.SoloLectura = [ReadOnly]
        f.ShowDialog()
        ' The ordinal comparison counts case-only edits as changes despite Option Compare Text.
        If Not String.Equals(grx.GetValue(columnKey) & String.Empty, f.Texto, System.StringComparison.Ordinal) Then
            grx.SetValue(columnKey, f.Texto)
        End If
        f.Dispose()
    End Sub

End Module
