Option Compare Text

Imports Cyrinex.Expertis.Engine.UI
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Engine
Imports System.ComponentModel

Public Class BdgMntoTipoObservatorio

    ''' <summary>
    ''' Checks identifier before description, stops at the first empty one and moves the current
    ''' column to it.
    ''' </summary>
    Protected Overridable Function ValidarRegistro()
        If Length(Me.Grid.GetValue("IDTipoObservatorio")) = 0 Then
            ExpertisApp.GenerateMessage("No se ha indicado un identificador par el Tipo de Observatorio.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Grid.CurrentColumn = Me.Grid.Columns("IDTipoObservatorio")
            Return False
        End If

        If Length(Me.Grid.GetValue("DescTipoObservatorio")) = 0 Then
            ExpertisApp.GenerateMessage("No se ha indicado una descripción par el Tipo de Observatorio.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Me.Grid.CurrentColumn = Me.Grid.Columns("DescTipoObservatorio")
            Return False
        End If

        Return True
    End Function


    Protected Overridable Sub Grid_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles Grid.EditingCell
        Select Case e.Column.Key
            Case "IDTipoObservatorio"
                ' Only the new-record row reports -1, so the identifier can be typed there but is
                ' locked on saved rows.
                If Me.Grid.Row <> -1 Then
                    e.Cancel = True
                End If
        End Select
    End Sub

    Protected Overridable Sub Grid_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Grid.AddingRecord
        ' Invalid input cancels the add and keeps the row open.
        e.Cancel = Not ValidarRegistro()
    End Sub
End Class
