' Supplier audit maintenance screen whose grid lets the user click a button column to edit a row's
' long text in a separate dialog, saving the result back into that row's cell.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class MntoProveedorAuditoria
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    Private Sub GridProveedorAuditoria_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridProveedorAuditoria.Click
        With Me.GridProveedorAuditoria

            ' Only clicks on a cell or row body go on; clicks on headers or other grid areas are
            ' ignored.
            If .HitTest = Janus.Windows.GridEX.GridArea.Cell Or .HitTest = Janus.Windows.GridEX.GridArea.Row Then
                Dim c As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint()
                If Not IsNothing(c) Then
                    ' Because of Option Compare Text, these key matches ignore case.
                    Select Case c.Key
                        Case "TextoBoton"
                            Dim frmTexto As New FormularioTexto
                            frmTexto.SoloLectura = False
                            ' Appending String.Empty turns a Nothing cell value into an empty
                            ' string for the dialog.
                            frmTexto.Texto = .GetValue("Texto") & String.Empty
                            ' The cell is written only when the dialog returns OK, so cancelling
                            ' leaves it unchanged.
                            If frmTexto.ShowDialog() = DialogResult.OK Then .SetValue("Texto", frmTexto.Texto & String.Empty)
                            frmTexto.Dispose()

                        ' This works the same way as the previous case, but reads and writes the
                        ' Proceso column.
                        Case "ProcesoBoton"
                            Dim frmTexto As New FormularioTexto
                            frmTexto.SoloLectura = False
                            frmTexto.Texto = .GetValue("Proceso") & String.Empty
                            If frmTexto.ShowDialog() = DialogResult.OK Then .SetValue("Proceso", frmTexto.Texto & String.Empty)
                            frmTexto.Dispose()

                    End Select
                End If
            End If

        End With
    End Sub
End Class
